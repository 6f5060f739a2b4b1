/*
 * Runs a promotions screen on four tabs. The first tab lists promotion headers, the second browses
 * active conditions with their basket goods and prizes, the third lists line prizes, and the
 * fourth shows per-good credit days on a chosen date. Reads go through Utility.DataAdapter with
 * SQL built from control values, and copy, delete and status changes go through stored procedures
 * that return an @OK flag and an @ErrorMessage. Every change to the header list ends on one reload
 * path: set the wait cursor, disable radGroupBox1 and gridPromotion, then call
 * BackWorkLoad.RunWorkerAsync. LoadData fills the grid, and RunWorkerCompleted re-enables both
 * controls.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.ComponentModel;
using System.Drawing;
using System.Threading;
using Janus.Windows.GridEX;
using Telerik.WinControls.UI;
using ZenriRia.BaseForm;

namespace ZenriRia.DistributionSystem.Commercial
{
    /// <summary>
    /// Holds the controls and the SQL for the screen. Promotion status is stored as 1, 0 or 2
    /// throughout, and the status filter, the delete guard and the status procedures all use those
    /// same three values.
    /// </summary>
    public class FrmPromotionHeader : System.Windows.Forms.Form
    {
        /// <summary>
        /// The supplier filter. LoadData and LoadProLine both read it, and an ID of "" or "-1"
        /// means no supplier is chosen.
        /// </summary>
        private UCSelector UCSupplier;
        private Label label3;
        /// <summary>
        /// Together with enddate, sets the date window that LoadData overlaps against each
        /// promotion's StartDate/EndDate, compared as text.
        /// </summary>
        private JALNETIXCalendar startdate;
        private Label label1;
        private JALNETIXCalendar enddate;
        private Label label2;
        /// <summary>
        /// The main header grid. The copy, edit, delete, cancel, run and link handlers all read
        /// their PromotionID, dates and status from its current row.
        /// </summary>
        private Janus.Windows.GridEX.GridEX gridPromotion;
        /// <summary>
        /// Contains the filters and radMenu1, so disabling it during a reload also blocks every
        /// menu item that would start a second RunWorkerAsync.
        /// </summary>
        private RadGroupBox radGroupBox1;
        private RadMenuItem radMenuItem1;
        private RadMenuItem radMenuItem2;
        private RadMenuItem radMenuItem3;
        private RadMenuItem radMenuItem4;
        private RadMenuItem radMenuItem6;
        private RadMenuItem radMenuItem7;
        private RadMenuItem radMenuItem8;
        private RadMenuItem radMenuItem9;
        private RadMenu radMenu1;
        private RadMenuItem radMenuItem5;
        private Label label4;
        /// <summary>
        /// Its SelectedIndex picks the status filter in LoadData (0 gives status 1, 1 gives 0, 2
        /// gives 2). Nothing sets it on load, so it starts at -1, which adds no status filter.
        /// </summary>
        private ComboBox comboBox1;
        private RadPageView radPageView1;
        private RadPageViewPage radPageViewPage1;
        private RadPageViewPage radPageViewPage2;
        private RadGroupBox radGroupBox3;
        private Janus.Windows.GridEX.GridEX gridPrize;
        private RadGroupBox radGroupBox2;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private RadGroupBox radGroupBox4;
        private Janus.Windows.GridEX.GridEX gridCondition;
        private RadPanel radPanel1;
        private Label label7;
        /// <summary>
        /// A checked list whose item order (RowIndex 0, 1, 2) is what btnOk_Click maps to
        /// ConditionType/CalculateID filters, so reordering the items changes the query.
        /// </summary>
        private RadCheckedDropDownList cmbProType;
        /// <summary>
        /// An optional good filter for the condition browser. When set, btnOk_Click keeps only
        /// conditions that have this good in their basket or their prize details.
        /// </summary>
        private UCSelector ucProd;
        private Label label5;
        private RadButton btnOk;
        private RadPageViewPage radPageViewPage3;
        /// <summary>
        /// Fed by LoadProLine, sorted by good code, and used as the source for the Excel export and
        /// the print button on the same tab.
        /// </summary>
        private Janus.Windows.GridEX.GridEX gridLine;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.RadioButton rdbDeActive;
        /// <summary>
        /// Chooses between status 1 (checked) and status 0 (unchecked) in LoadProLine.
        /// </summary>
        private System.Windows.Forms.RadioButton rdbActive;
        private RadButton radButton1;
        private RadButton radButton2;
        private RadPageViewPage radPageViewPage4;
        private RadGroupBox radGroupBox5;
        private RadMenu radMenu2;
        private RadMenuItem radMenuItem10;
        private RadMenuItem radMenuItem11;
        private Label label8;
        /// <summary>
        /// The date at which LoadCredit looks up credit rows. It is converted server-side with
        /// dbo.Dton before being compared to FromDate/ToDate.
        /// </summary>
        private JALNETIXCalendar CreditDate;
        private Label label10;
        /// <summary>
        /// A supplier filter for the credit tab. It is matched against GoodGroup.Capacity, not
        /// against a supplier column.
        /// </summary>
        private UCSelector UCSupplierCredit;
        private Janus.Windows.GridEX.GridEX gridCredit;
        private RadMenuItem btnCopy;
        private Telerik.WinControls.OldShapeEditor.CustomShape customShape1;
        private RadMenuItem radMenuItem12;
        private RadButton radButton3;
        /// <summary>
        /// Runs the header reload. It supports cancellation, which lets FormClosing call
        /// CancelAsync without an InvalidOperationException.
        /// </summary>
        private System.ComponentModel.BackgroundWorker BackWorkLoad;
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Wires Load after InitializeComponent. Load only sets permissions and default filters, so
        /// the header grid stays empty until a reload is triggered.
        /// </summary>
        public FrmPromotionHeader()
        {
            InitializeComponent();
            Load += FrmPromotionHeader_Load;
        }
        /// <summary>
        /// Marshals LoadData onto the UI thread with Invoke, because it reads comboBox1 and assigns
        /// gridPromotion.DataSource, and WinForms controls may only be used from their own thread.
        /// The worker thread blocks until the call returns.
        /// </summary>
        private void BackWorkLoad_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            Invoke(new MethodInvoker(() => LoadData(comboBox1.SelectedIndex)));
        }
        /// <summary>
        /// Closes the reload sequence that every caller opens. The loop waits while the worker
        /// still reports busy, then the controls disabled before RunWorkerAsync are restored.
        /// </summary>
        private void BackWorkLoad_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            while (BackWorkLoad.IsBusy)
                Thread.Sleep(200);
            radGroupBox1.Enabled = true;
            gridPromotion.Enabled = true;
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
        }
        private void btnCopy_Click(object sender, EventArgs e)
        {
            // All three guards must pass before copying: the grid has rows, a row is current, and
            // that row is a data record rather than a group, filter or total row, since GetValue
            // is only meaningful on a record.
            if (gridPromotion.RowCount > 0)
            {
                if (gridPromotion.CurrentRow != null)
                {
                    if (gridPromotion.CurrentRow.RowType == RowType.Record)
                    {
                        if (System.Windows.Forms.MessageBox.Show(@"آیا برای کپی از بخشنامه انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                            return;
                        // Calls S_Ins_PromotionCopy with the source PromotionID and the current
                        // user. @OK returns 0 on failure, in which case @ErrorMessage (up to 300
                        // characters) is shown and no reload happens.
                        SqlParameter[] Pr = new SqlParameter[4];
                        for (int j = 0; j < Pr.Length; j++)
                        {
                            Pr[j] = new SqlParameter();
                        }
                        Pr[0].Value = gridPromotion.GetValue("PromotionID").ToString();
                        Pr[0].ParameterName = "@PromotionID";
                        Pr[0].SqlDbType = SqlDbType.Int;

                        Pr[1].Value = 0;
                        Pr[1].ParameterName = "@OK";
                        Pr[1].SqlDbType = SqlDbType.Int;
                        Pr[1].Direction = ParameterDirection.Output;

                        Pr[2].Value = JMPUB.Pub1.MyUserCode;
                        Pr[2].ParameterName = "@UserID";
                        Pr[2].SqlDbType = SqlDbType.Int;
                        Pr[3].Value = "";
                        Pr[3].ParameterName = "@ErrorMessage";
                        Pr[3].SqlDbType = SqlDbType.NVarChar;
                        Pr[3].Direction = ParameterDirection.Output;
                        Pr[3].Size = 300;
                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionCopy", Pr);
                        // Reads the output value only after ExecuteNonQuery has returned.
                        // int.Parse expects the procedure to have set @OK to an integer.
                        if (int.Parse(Pr[1].Value.ToString()) == 0)
                        {
                            System.Windows.Forms.MessageBox.Show(Pr[3].Value.ToString());
                            return;
                        }    
                        // Reloads the list so that the new copy appears. The copy targets whatever
                        // filters are current, so it may fall outside the displayed window.
                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                        radGroupBox1.Enabled = false;
                        gridPromotion.Enabled = false;
                        BackWorkLoad.RunWorkerAsync();
                    }
                }
            }
        }
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Builds a marker string from the RowIndex of each checked type, seeded with "-5" so
            // that it is never empty and cannot match any branch on its own. For example, checking
            // items 0 and 2 gives "-5,0,2", which first matches "0,2" and selects ConditionType 1
            // with CalculateID 1 or 2.
            var ite = cmbProType.CheckedItems;
            string Where = "";
            string P = "-5";

            foreach (RadCheckedListDataItem itt in ite)
            {
                P = P + "," + itt.RowIndex;
            }

            // The branches are tested from the widest combination down, so a three-item selection
            // is caught before any of its pairs. With nothing checked, P stays "-5", Where stays
            // empty and every condition type is returned.
            if (P.Contains("0,1,2"))
            {
                Where = " and (ConditionType in (1,2)) and (CalculateID in (1,2))";
            }
            else if (P.Contains("0,1"))
            {
                Where = " and (ConditionType in (1,2)) and (CalculateID in (1))";
            }
            else if (P.Contains("0,2"))
            {
                Where = " and (ConditionType in (1)) and (CalculateID in (1,2))";
            }
            else if (P.Contains("1,2"))
            {
                Where = " and (ConditionType in (2)) and (CalculateID in (1,2))";
            }
            else if (P.Contains("0"))
            {
                Where = " and (ConditionType in (1)) and (CalculateID in (1))";
            }
            else if (P.Contains("1"))
            {
                Where = " and (ConditionType in (2)) and (CalculateID in (1))";
            }
            else if (P.Contains("2"))
            {
                Where = " and (ConditionType in (2,1)) and (CalculateID in (2))";
            }
            string StrProd = "";
            // "" and "-1" both mean no good is selected; "-1" is the selector's initial ID. Quotes
            // in the code are doubled, as T-SQL string literals require, before the code is
            // inserted twice.
            if (!(ucProd.ID == "" || ucProd.ID == "-1"))
            {
                string ProdID = (ucProd.ID ?? "").Replace("'", "''");
                StrProd = " and ((ConditionID in (select ConditionID from S_PromotionConditionBasket where GoodCode='" + ProdID + "'))\r\n               or  (ConditionID in(select   ConditionID FROM            S_PromotionPrizeHeader AS h INNER JOIN\r\n                         S_PromotionPrizeDetails AS d ON h.PrizeID = d.PrizeID  where d.GoodCode='" + ProdID + "') ))";
            }

            // Clears the detail grids first so that basket and prize rows from a previously
            // selected condition are not shown next to the new condition list.
            gridBasket.DataSource = null;
            gridPrize.DataSource = null;
            // Returns conditions only from active headers (PromotionStatus=1) whose ConStatus is
            // null or 0 and whose date range contains today's server date from dbo.SDate. The CASE
            // columns add text labels for the type, calculation and ratio codes.
            gridCondition.DataSource = Utility.DataAdapter(@"  DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
SELECT   p.PromotionID, ConditionID, LevelID, ConditionType,
(case ConditionType when 1 then N'تعدادی' when 2 then N'ریالی' else '' end)ConditionTypeDesc,Amount, CalculateID,
(case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end)CalculateDesc,RatioID,
(case RatioID when 1 then N'هر' when 2 then N'ثابت به بالا' else '' end)RatioIDDesc
FROM            S_PromotionConditions p inner join [dbo].[S_PromotionHeader] h on h.PromotionID=p.PromotionID
WHERE       h.PromotionStatus=1 and isnull(p.constatus,0)=0  and (@CurDate between h.StartDate and h.EndDate) " + Where + @" " + StrProd);
        }

        private void FrmPromotionHeader_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (BackWorkLoad.IsBusy)
                BackWorkLoad.CancelAsync();
        }

        private void FrmPromotionHeader_Load(object sender, EventArgs e)
        {
            // DeveloperFlag skips every permission check and leaves all menu items enabled.
            if (!JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                // int.Parse requires MyUserCode to be numeric, and GetPermision is called once per
                // item with the same user, group 2 and code 505.
                int MyUserCode = int.Parse(JMPUB.Pub1.MyUserCode);
                // Maps the permission flags onto the menu: write enables new and edit, delete
                // enables delete, and modify enables both run (status 1) and cancel (status 2).
                radMenuItem2.Enabled = MainPage.GetPermision(MyUserCode, 2,505).IsWrite;
                radMenuItem3.Enabled = MainPage.GetPermision(MyUserCode, 2,505).IsWrite;
                radMenuItem4.Enabled = MainPage.GetPermision(MyUserCode, 2,505).IsDel;
                radMenuItem7.Enabled = MainPage.GetPermision(MyUserCode, 2,505).IsMod;
                radMenuItem8.Enabled = MainPage.GetPermision(MyUserCode, 2,505).IsMod;
            }
            // Selects the first type in the condition filter by default.
            cmbProType.SelectedIndex = 0;
            // Sets the lower date filter to the first day of the financial year, in the same
            // "yyyy/MM/dd" text form that the SQL compares as strings.
            startdate.TextDate = JMPUB.Pub1.objYear.Financyear + "/01/01";
        

        }      

        /// <summary>
        /// Runs on every current-cell change, including moves within the same row, and reloads
        /// basket and prize each time a record row is current.
        /// </summary>
        private void gridCondition_CurrentCellChanged(object sender, EventArgs e)
        {
            if (gridCondition.RowCount > 0)
            {
                if (gridCondition.CurrentRow != null)
                {
                    if (gridCondition.CurrentRow.RowType == RowType.Record)
                    {
                        // The basket is filtered by ConditionID only. LoadPrize also reads LevelID
                        // from the current gridCondition row, so it has to run while this row is
                        // still current.
                        LoadBasket(gridCondition.GetValue("ConditionID").ToString());
                        LoadPrize(gridCondition.GetValue("ConditionID").ToString());
                    }
                }
            }
        }

        /// <summary>
        /// Highlights goods whose CreditDay is "0". LoadCredit turns a missing credit row into 0
        /// with isnull, so this covers both no entry on the date and an explicit zero.
        /// </summary>
        private void gridCredit_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                 if (e.Row.Cells["CreditDay"].Value.ToString().Trim().Trim() == "0")
                 {
                     GridEXFormatStyle Style = new GridEXFormatStyle();
                     Style.ForeColor = Color.Red;
                     Style.FontBold = TriState.True;
                     e.Row.RowStyle = Style;
                 }
            }
        }

        private void gridPromotion_FormattingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                if (e.Row.Cells["PromotionStatus"].Value.ToString().Trim().Trim() == "2")
                {
                    GridEXFormatStyle Style = new GridEXFormatStyle();
                    Style.ForeColor = Color.Red;
                    e.Row.RowStyle = Style;

                }
                else if (e.Row.Cells["PromotionStatus"].Value.ToString().Trim().Trim() == "0")
                {
                    GridEXFormatStyle Style = new GridEXFormatStyle();
                    Style.ForeColor = Color.Coral;
                    e.Row.RowStyle = Style;

                }
                if (int.Parse(e.Row.Cells["ComRow"].Value.ToString().Trim()) > 0)
                {
                    GridEXFormatStyle GridStyle = new GridEXFormatStyle();
                    
                    GridStyle.BackColor = Color.LightPink;
                    e.Row.Cells["ComRow"].FormatStyle = GridStyle;                    
                }
               
            }
        }

        private void gridPromotion_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            // Ignores link clicks while a reload is running, because the Show branch would call
            // RunWorkerAsync again and the worker throws if it is already busy.
            if (e.Column != null && !BackWorkLoad.IsBusy)
            {
                if (e.Column.DataMember == "Show")
                {
                    FrmPromotionEntry frm = new FrmPromotionEntry();
                    // Passes the current row into the entry dialog. The (byte) unboxing needs
                    // PromotionStatus to arrive as a byte (a tinyint column), and any other type
                    // throws InvalidCastException.
                    frm.PromotionID = int.Parse(gridPromotion.GetValue("PromotionID").ToString());
                    frm.StartDate = gridPromotion.GetValue("StartDate").ToString();
                    frm.EndDate = gridPromotion.GetValue("EndDate").ToString();
                    frm.SupplierID = gridPromotion.GetValue("SupplierID").ToString();
                    frm.SupplierName = gridPromotion.GetValue("DetailAccDesc").ToString();
                    frm.PromotionName = gridPromotion.GetValue("PromotionName").ToString();
                    frm.PromotionStatus = (byte)gridPromotion.GetValue("PromotionStatus");
                    // Without write permission on code 527, the dialog opens with ShowType 2, the
                    // same mode that uiButton2_Click always uses.
                    if ((!JMPUB.Pub1.objConnect.DeveloperFlag) && !MainPage.GetPermision(Convert.ToInt32(JMPUB.Pub1.MyUserCode), 2, 527).IsWrite)
                    {
                        frm.ShowType = 2;
                    }
                    frm.ShowDialog();
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                    radGroupBox1.Enabled = false;
                    gridPromotion.Enabled = false;
                    // Reloads after the modal dialog closes, whatever the dialog did.
                    BackWorkLoad.RunWorkerAsync();
                }
                // Opens a separate sales report for the clicked promotion's ID.
                if (e.Column.DataMember == "PromotionID")
                {

                    ZenriRia.DistributionSystem.Reports.Sales.FrmShowSalesOfPromotion frm = new Reports.Sales.FrmShowSalesOfPromotion();
                    frm.PromotionID = int.Parse(gridPromotion.GetValue("PromotionID").ToString());
                    frm.ShowDialog();
                }
                // ComRow is the count LoadData computes of other active promotions' conditions
                // that overlap this one in dates and share basket goods. A zero count shows
                // nothing.
                if (e.Column.DataMember == "ComRow")
                {
                    if (gridPromotion.GetValue("ComRow").ToString() != "0")
                    {
                        DataTable dt = new DataTable();
                        // Lists each (PromotionID, GoodCode) pair behind that count. It takes
                        // active promotions whose date range contains this row's start or end
                        // date, whose condition is not disabled (ConStatus<>1), and that share a
                        // good with this promotion's enabled conditions.
                        dt = Utility.DataAdapter(@"DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
select distinct p.PromotionID ,b.GoodCode from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where p.PromotionStatus=1 and isnull(c.ConStatus,0)<>1 and 
(('" + gridPromotion.GetValue("StartDate").ToString() + @"' between p.StartDate and p.EndDate) or ('" + gridPromotion.GetValue("EndDate").ToString() + @"' 
between p.StartDate and p.EndDate) 
--or (@sdate < p.StartDate ) or (@ndate > p.EndDate)
) 
and p.PromotionID <> " + gridPromotion.GetValue("PromotionID").ToString() + @"
and b.GoodCode in (select distinct b.GoodCode from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where  p.PromotionID = " + gridPromotion.GetValue("PromotionID").ToString() + @" and isnull(c.ConStatus,0)<>1)"
                            );

                        string str = "کالای تکراری : \n";
                        // Breaks the line after the entry at every even index from 2 onward.
                        // Indexes 0, 1 and 2 therefore share the first line, and later lines hold
                        // two entries each (3–4, 5–6 and so on).
                        for (int i = 0; i < dt.Rows.Count; i++)
                        {
                            if (i > 1 && i % 2 == 0)
                            {
                                str = str + dt.Rows[i]["GoodCode"].ToString() + " :: " + dt.Rows[i]["PromotionID"].ToString() + "  \n";

                            }
                            else
                            {
                                str = str + dt.Rows[i]["GoodCode"].ToString() + " :: " + dt.Rows[i]["PromotionID"].ToString() + "    ";
                            }


                        }
                        System.Windows.Forms.MessageBox.Show(str, "هشدار", MessageBoxButtons.OK);
                    }
                }
            }
        }

        private void LoadBasket(string ConditionID)
        {
            // Keeps only basket goods joined to Good with CatCode 11. The constant first column is
            // a label only and deletes nothing.
            gridBasket.DataSource = Utility.DataAdapter(@"SELECT     N'حذف' Deleted,    b.ConditionID, b.RegID, b.GoodCode, b.Amount, p.GoodName, p.CatCode
FROM            S_PromotionConditionBasket AS b INNER JOIN
                         Good AS p ON b.GoodCode = p.GoodCode
WHERE        (p.CatCode = 11) AND (b.ConditionID = " + ConditionID + ")");

        }

        private void LoadCredit()
        {
            string wheres = "";
            // Filters goods by their group's Capacity column equal to the chosen supplier ID, with
            // quotes doubled for the literal.
            if (!(UCSupplierCredit.ID == "" || UCSupplierCredit.ID == "-1"))
            {
                wheres = "  and t2.Capacity='" + UCSupplierCredit.ID.Replace("'", "''") + "' ";
            }
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
            // For each good, takes the GoodCredit row with the highest Id whose header range
            // contains the date, and does the same for BGoodCredit. The right outer join to Good
            // keeps every CatCode 11 good, and missing credit becomes 0.
            gridCredit.DataSource = Utility.DataAdapter(@"
 DECLARE @Date VARCHAR(10) = (SELECT dbo.Dton('" + (CreditDate.TextDate ?? "").Replace("'", "''") + @"'));
select g.GoodCode,g.GoodName,isnull(aa.CreditDay,0)CreditDay,isnull(aa.saward,0)SCreditDay,isnull(BC.CreditDay,0)BCreditDay,dbo.NtoD(aa.ToDate)ToDate  from (
 SELECT DISTINCT  GC.GoodCode,GC.gaward CreditDay,GCH.todate,gc.saward
      FROM    dbo.GoodCreditH GCH
              INNER JOIN dbo.GoodCredit GC ON GCH.AId = GC.AId  INNER JOIN
              (SELECT     GoodCode, MAX(Id) AS idmax
      FROM    dbo.GoodCredit GC inner join dbo.GoodCreditH GCH ON GCH.AId = GC.AId WHERE     @Date between GCH.FromDate And GCH.ToDate  GROUP BY GoodCode  ) L ON GC.Id = L.idmax
 ) aa right outer join good g on g.goodcode=aa.goodcode
 INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId 
 left outer join ( SELECT DISTINCT  GC.GoodCode,GC.gaward CreditDay,GCH.todate
      FROM    dbo.BGoodCreditH GCH
              INNER JOIN dbo.BGoodCredit GC ON GCH.AId = GC.AId  INNER JOIN
              (SELECT     GoodCode, MAX(Id) AS idmax
      FROM    dbo.BGoodCredit GC inner join dbo.BGoodCreditH GCH ON GCH.AId = GC.AId WHERE 
	      @Date between GCH.FromDate And GCH.ToDate  GROUP BY GoodCode  ) L ON GC.Id = L.idmax) BC
		  on BC.GoodCode=g.GoodCode
            WHERE g.CatCode=11 " + wheres);
            System.Windows.Forms.Cursor.Current = Cursors.Default;
        }

        private void LoadData(int SIndex)
        {
            string where = "";

            // Filters by supplier only when one is chosen, then appends the status filter that
            // matches the combo index.
            if (!(UCSupplier.ID == "-1" || UCSupplier.ID == ""))
            {
                where = " and h.SupplierID='" + UCSupplier.ID.Replace("'", "''") + "'";
            }

            // An index outside 0–2, including the initial -1, adds no status filter, so all
            // statuses are listed.
            switch (SIndex)
            {
                case 0:
                    where = where + " and h.PromotionStatus=1";
                    break;
                case 1:
                    where = where + " and h.PromotionStatus=0";
                    break;
                case 2:
                    where = where + " and h.PromotionStatus=2";
                    break;
            }
            // Null dates become empty strings and quotes are doubled before both values are placed
            // into the SQL literals.
            string sDate = (startdate.TextDate ?? "").Replace("'", "''");
            string eDate = (enddate.TextDate ?? "").Replace("'", "''");
            // A header is kept if its range contains sDate, contains eDate, or lies strictly
            // inside the window. For example, a window of 1394/02/01–1394/05/01 keeps a promotion
            // running 1394/03/01–1394/03/30 through the middle test. ComRow counts the overlapping
            // conditions of other active promotions that share basket goods.
            DataView DataDataAdapter = new DataView(Utility.DataAdapter(@"DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
SELECT  
(select count(distinct c.ConditionID) from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where p.PromotionStatus=1 and isnull(c.ConStatus,0)<>1 and 
((h.StartDate between p.StartDate and p.EndDate) or (h.EndDate between p.StartDate and p.EndDate) ) 
and p.PromotionID <> h.PromotionID
and b.GoodCode in (select distinct b.GoodCode from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where  p.PromotionID = h.PromotionID and isnull(c.ConStatus,0)<>1)) ComRow

,h.PromotionID, h.StartDate, h.EndDate, h.PromotionStatus, h.SupplierID, h.PromotionName, h.RegDate, cd.DetailAccDesc
,(case h.PromotionStatus when 0 then N'موقت' when 1 then N'فعال' when 2 then N'ابطال' else '' end)PromotionStatusDesc,N'مشاهده جزئیات' Show
,u1.UserName ,h.RegLogDate,u2.UserName UserNameok,h.OkLogDate,u3.UserName UserNamecancel,h.CancelLogDate
FROM            S_PromotionHeader AS h INNER JOIN
                         CompanyPersonIdent AS c ON h.SupplierID = c.CompanyCode INNER JOIN
                         A_DetailAccIdent AS cd ON c.CompanyCode = cd.DetailAccCode 
		left outer join Z_Users u1 on u1.UserCode=h.UserRegID
		left outer join Z_Users u2 on u2.UserCode=h.UserOkID
		left outer join Z_Users u3 on u3.UserCode=h.UserCancelID
where (('" + sDate + @"' between StartDate and EndDate) or (StartDate>'" + sDate + @"' and EndDate<'" + eDate + @"') 
or ('" + eDate + @"' between StartDate and EndDate)) " + where))
            {
                // Sorts the view by PromotionID before it is bound, so the grid opens in ID order.
                Sort = " PromotionID",
            };
            gridPromotion.DataSource = DataDataAdapter;
            
        }
        
        private void LoadPrize(string ConditionID)
        {
            // Builds text columns for quantity (fixed or percent by PrizeQtyType, with "0" when
            // PrizeQty is 0), for payment day with its type label, and for prize type. The left
            // join keeps prize details whose good is missing from Good.
            gridPrize.DataSource = Utility.DataAdapter(@"SELECT   N'حذف' Deleted,     h.ConditionID, h.PrizeID, h.PrizeType,
            d.GoodCode, d.PrizeAmount, d.PrizeAmountSupplier,
 
   (CASE WHEN isnull(d.PrizeQtyType, 0)=0 and d.PrizeQty<>0
     THEN cast (d.PrizeQty as varchar(20))+N' (ثابت) ' 
WHEN isnull(d.PrizeQtyType, 0)=1 and d.PrizeQty<>0 THEN 
	 cast (d.PrizeQty as varchar(20))+N' (درصد) ' else '0' end)PrizeQty
, d.PrizeQtySupplier, d.PrizePercent, 
            d.PrizePercentSupplier,  cast(d.PrizePaymentDay as varchar(4))
			+(case d.PrizePaymenttype when 1 then N'فرجه کل کالاهای فاکتور' when 2 then  N'فرجه کل کالاهای تامین کننده' WHEN 7 THEN N' انقضا زیر 30 روز' WHEN 3 THEN  N' انقضا 30 تا 60 روز ' WHEN 4 THEN  N' انقضا 60 تا 90 روز ' WHEN 5 THEN  N' انقضا 90 تا 180 روز' WHEN 6 THEN  N' انقضا 180 تا 365 روز'  else '' end)PrizePaymentDay, d.PrizePaymentDaySupplier, d.PrizeDetailID,p.GoodName
 ,(CASE h.PrizeType WHEN 1 THEN N'خطی' WHEN 2 THEN N'انتخابی (یا)' WHEN 3 THEN N'انتخابی (سبد کالا)' ELSE '' end)PrizeTypeDesc
FROM            S_PromotionPrizeHeader AS h INNER JOIN
                         S_PromotionPrizeDetails AS d ON h.PrizeID = d.PrizeID  left outer JOIN
                         Good AS p ON d.GoodCode = p.GoodCode
WHERE        (h.ConditionID = " + ConditionID + ") and  (h.LevelID = " + gridCondition.GetValue("LevelID").ToString() + ")");
        }
        private void LoadProLine()
        {
            Cursor.Current = Cursors.WaitCursor;
            string where = "";

            // Only two statuses can be chosen here: an unchecked rdbActive means status 0, never
            // status 2.
            if (rdbActive.Checked == false)
            {

                where = "and PromotionStatus=0";
            }
            else
            {
                where = "and PromotionStatus=1";
            }
            // Reuses the supplier from the header tab's filter box, not a selector on this tab.
            if (!(UCSupplier.ID == "-1" || UCSupplier.ID.Trim() == ""))
            {
                where = where + " and ph.SupplierID='" + UCSupplier.ID.Replace("'", "''") + "'";
            }
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
            // Joins each enabled, currently valid condition's basket goods to the prizes at the
            // same level, one row per basket good and prize detail. Prize goods missing from Good
            // get a fixed placeholder name through the left join.
            var x = Utility.DataAdapter(@"DECLARE @CurDate VARCHAR(10)=(SELECT    dbo.SDate(GETDATE()));
  select p.Amount,p.GoodCode,g.GoodName,g2.GoodCode GoodCodePrize,
  isnull(g2.GoodName,'* * بدون جایزه * *') GoodNamePrize, p.PrizeAmount,p.PrizeQty,p.PrizePercent ,p.PrizePaymentDay
  ,ConditionID,PromotionID from (
  select c.PromotionID,c.ConditionID,c.Amount,p.GoodCode,d.GoodCode GoodCodePrize, d.PrizeAmount,d.PrizePaymentDay,d.PrizeQty,d.PrizePercent 
  from S_PromotionHeader ph inner join S_PromotionConditions c on ph.PromotionID=c.PromotionID
  inner join S_PromotionConditionBasket p
  on c.ConditionID=p.ConditionID inner join S_PromotionPrizeHeader h on c.ConditionID=h.ConditionID   and  c.levelid=h.levelid
  inner join S_PromotionPrizeDetails d on d.PrizeID=h.PrizeID 
  where   isnull(c.constatus,0)=0 and (@CurDate  between StartDate and EndDate) " + where + @")p
  inner join good g on g.goodcode=p.GoodCode
  left outer join good g2 on g2.goodcode=p.GoodCodePrize");
            System.Windows.Forms.Cursor.Current = Cursors.Default;
            DataView dt = new DataView(x);
            // Sorts by good code so that all prizes for a good sit together in the grid.
            dt.Sort = @"goodcode";
            gridLine.DataSource = dt;
            System.Windows.Forms.Cursor.Current = Cursors.Default;
        }
        private void radButton1_Click(object sender, EventArgs e)
        {
            LoadProLine();
        }

        private void radButton2_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridLine, false);
        }

        private void radButton3_Click(object sender, EventArgs e)
        {
            // Prints gridLine as it is currently displayed, only when the user confirms the print
            // dialog. PrepareDocument runs before Print.
            Janus.Windows.GridEX.GridEXPrintDocument PrintDoc = new GridEXPrintDocument();
            PrintDoc.GridEX = gridLine;
            System.Windows.Forms.PrintDialog PrintDialog = new PrintDialog();
            PrintDialog.Document = PrintDoc;
            if (PrintDialog.ShowDialog() == DialogResult.OK)
            {
                PrintDoc.PrepareDocument();
                PrintDoc.Print();
            }
        }

        private void radMenuItem10_Click(object sender, EventArgs e)
        {
            LoadCredit();
        }

        private void radMenuItem11_Click(object sender, EventArgs e)
        {
            // Reloads credit data after the modal entry dialog closes, so new entries show at the
            // current CreditDate.
            FrmCreditDayEntry frm = new FrmCreditDayEntry();
            frm.ShowDialog();
            LoadCredit();
        }

        private void radMenuItem12_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridCredit, false);
        }

        private void radMenuItem5_Click(object sender, EventArgs e)
        {
            ZenriRia.DistributionSystem.Sales.FrmPromotionTest frm = new Sales.FrmPromotionTest();           
            frm.ShowDialog();
        }

        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridPromotion, false);
        }

        private void uiButton1_Click(object sender, EventArgs e)
        {
            // Starts the shared reload sequence; BackWorkLoad_RunWorkerCompleted undoes the
            // disabling.
            Cursor.Current = Cursors.WaitCursor;
            radGroupBox1.Enabled = false;
            gridPromotion.Enabled = false;
            BackWorkLoad.RunWorkerAsync();
            
        }

        private void uiButton2_Click(object sender, EventArgs e)
        {
            // Checks only RowCount, not the current row's type, before reading values with
            // GetValue.
            if(gridPromotion.RowCount!=0){
            FrmPromotionEntry frm = new FrmPromotionEntry();
            frm.PromotionID = int.Parse(gridPromotion.GetValue("PromotionID").ToString());
            frm.StartDate = gridPromotion.GetValue("StartDate").ToString();
            frm.EndDate = gridPromotion.GetValue("EndDate").ToString();
            frm.SupplierID = gridPromotion.GetValue("SupplierID").ToString();
            frm.SupplierName = gridPromotion.GetValue("DetailAccDesc").ToString();
            frm.PromotionName = gridPromotion.GetValue("PromotionName").ToString();
            // Edit always opens with ShowType 2. Which users can reach it is decided by the menu
            // enabling in Load.
            frm.PromotionStatus = (byte)gridPromotion.GetValue("PromotionStatus");
            frm.ShowType = 2;
            frm.ShowDialog();
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
            radGroupBox1.Enabled = false;
            gridPromotion.Enabled = false;
            BackWorkLoad.RunWorkerAsync();
            }
        }

        private void uiButton3_Click(object sender, EventArgs e)
        {
            FrmPromotionEntry frm = new FrmPromotionEntry();
            // A new promotion starts with status 0 and ShowType 3, and the list is reloaded after
            // the dialog closes.
            frm.PromotionStatus = 0;
            frm.ShowType = 3;
            frm.ShowDialog();
            frm.PromotionID = 0;
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
            radGroupBox1.Enabled = false;
            gridPromotion.Enabled = false;
            BackWorkLoad.RunWorkerAsync();
        }

        private void uiButton4_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void uiButton5_Click(object sender, EventArgs e)
        {
            // Delete needs write permission on code 527 unless DeveloperFlag is set. This is
            // separate from the delete permission on code 505 that enables the menu item.
            if (!JMPUB.Pub1.objConnect.DeveloperFlag && !MainPage.GetPermision(Convert.ToInt32(JMPUB.Pub1.MyUserCode), 2, 527).IsWrite)
            {
                System.Windows.Forms.MessageBox.Show(@"دسترسی ندارید");return;
            }
            if (gridPromotion.CurrentRow == null || gridPromotion.CurrentRow.RowType != RowType.Record)
                return;
            // Active promotions (status 1) cannot be deleted, so they have to be cancelled to
            // status 2 first.
            if ((byte)gridPromotion.GetValue("PromotionStatus") == 1)
            {
                System.Windows.Forms.MessageBox.Show(@" بخشنامه فوق فعال می باشد ابتدا ابطال سپس حذف گردد. "); return;
            }
            // Collects every sales record of this promotion into one comma-separated text with
            // COALESCE. Each entry is a type prefix chosen by FactType, then the financial year
            // and number separated by '/'. With no rows the variable stays NULL.
            DataTable dtChek = Utility.DataAdapter(@"DECLARE @combinedString VARCHAR(MAX)
                                    SELECT @combinedString = COALESCE(@combinedString + ', ', '') + (CAST(CASE WHEN FactType =12 THEN 'ف' WHEN FactType =13 THEN 'م' ELSE 'س' END   AS VARCHAR(6)) +'/' +  CAST(FinancYear AS VARCHAR(5)) + '/' +  CAST(FactNo AS VARCHAR(10))) 
                                    FROM dbo.S_SalesPromotion
                                     WHERE PromotionID =" + gridPromotion.GetValue("PromotionID").ToString() + @" SELECT @combinedString as FactsNo ");

            // A non-null list means the promotion has been used in sales, so deletion stops and
            // the list is shown.
            if (dtChek.Rows.Count > 0 && dtChek.Rows[0]["FactsNo"] != DBNull.Value)
            {
                System.Windows.Forms.MessageBox.Show(" این بخشنامه در فاکتورهای " + dtChek.Rows[0]["FactsNo"] +
                                                    " استفاده شده است حذف یااصلاح امکان پذیر نیست "); return;
            }
            if (System.Windows.Forms.MessageBox.Show(@"آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                return;

            // Calls S_Del_Promotion with TypeID 7 and zero condition, prize, level and group IDs.
            // An @OK other than 0 triggers a reload, and 0 shows @ErrorMessage.
            SqlParameter[] Pr = new SqlParameter[10];
            for (int j = 0; j < Pr.Length; j++)
            {
                Pr[j] = new SqlParameter();
            }
            Pr[0].Value = gridPromotion.GetValue("PromotionID").ToString();
            Pr[0].ParameterName = "@PromotionID";
            Pr[0].SqlDbType = SqlDbType.Int;
            Pr[1].Value = 0;
            Pr[1].ParameterName = "@ConditionID";
            Pr[1].SqlDbType = SqlDbType.Int;
            Pr[2].Value = 0;
            Pr[2].ParameterName = "@PrizeID";
            Pr[2].SqlDbType = SqlDbType.Int;
            Pr[3].Value = 0;
            Pr[3].ParameterName = "@OK";
            Pr[3].SqlDbType = SqlDbType.Int;
            Pr[3].Direction = ParameterDirection.Output;
            Pr[4].Value = 0;
            Pr[4].ParameterName = "@RegID";
            Pr[4].SqlDbType = SqlDbType.Int;
            Pr[5].Value = 0;
            Pr[5].ParameterName = "@PGroupID";
            Pr[5].SqlDbType = SqlDbType.Int;
            Pr[6].Value = 0;
            Pr[6].ParameterName = "@PCode";
            Pr[6].SqlDbType = SqlDbType.Int;
            Pr[7].Value = 7;
            Pr[7].ParameterName = "@TypeID";
            Pr[7].SqlDbType = SqlDbType.Int;
            Pr[8].Value = 0;
            Pr[8].ParameterName = "@ErrorMessage";
            Pr[8].SqlDbType = SqlDbType.NVarChar;
            Pr[8].Direction = ParameterDirection.Output;
            Pr[8].Size = 300;
            Pr[9].Value = 0;
            Pr[9].ParameterName = "@LevelID";
            Pr[9].SqlDbType = SqlDbType.Int;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", Pr);
            if (int.Parse(Pr[3].Value.ToString()) != 0)
            {
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                radGroupBox1.Enabled = false;
                gridPromotion.Enabled = false;
                BackWorkLoad.RunWorkerAsync();
            }
            else
            {
                System.Windows.Forms.MessageBox.Show(Pr[8].Value.ToString());
            }
        }

        private void uiButton6_Click(object sender, EventArgs e)
        {
            // Cancel needs the same permission on code 527 and a current record row before asking
            // for confirmation.
            if ((!JMPUB.Pub1.objConnect.DeveloperFlag) && !MainPage.GetPermision(Convert.ToInt32(JMPUB.Pub1.MyUserCode), 2, 527).IsWrite)
            {
                System.Windows.Forms.MessageBox.Show(@"دسترسی ندارید"); return;
            }

            if (gridPromotion.CurrentRow == null || gridPromotion.CurrentRow.RowType != RowType.Record)
                return;

            if (System.Windows.Forms.MessageBox.Show(@"آیا برای ابطال مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                return;

            SqlParameter[] Pr = new SqlParameter[5];
            for (int j = 0; j < Pr.Length; j++)
            {
                Pr[j] = new SqlParameter();
            }
            Pr[0].Value = gridPromotion.GetValue("PromotionID").ToString();
            Pr[0].ParameterName = "@PromotionID";
            Pr[0].SqlDbType = SqlDbType.Int;
            // Status 2 is sent to S_Ins_PromotionStatus together with the user code. A non-zero
            // @OK reloads the list, and 0 shows the procedure's message.
            Pr[1].Value = 2;
            Pr[1].ParameterName = "@PromotionStatus";
            Pr[1].SqlDbType = SqlDbType.Int;
            Pr[2].Value = 0;
            Pr[2].ParameterName = "@OK";
            Pr[2].SqlDbType = SqlDbType.Int;
            Pr[2].Direction = ParameterDirection.Output;
            Pr[3].Value = 0;
            Pr[3].ParameterName = "@ErrorMessage";
            Pr[3].SqlDbType = SqlDbType.NVarChar;
            Pr[3].Direction = ParameterDirection.Output;
            Pr[3].Size = 300;

            Pr[4].Value = JMPUB.Pub1.MyUserCode;
            Pr[4].ParameterName = "@UserCode";
            Pr[4].SqlDbType = SqlDbType.Int;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionStatus", Pr);
            if (int.Parse(Pr[2].Value.ToString()) != 0)
            {
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                radGroupBox1.Enabled = false;
                gridPromotion.Enabled = false;
                BackWorkLoad.RunWorkerAsync();
            }
            else
            {
                System.Windows.Forms.MessageBox.Show(Pr[3].Value.ToString());
            }
        }

        private void uiButton7_Click(object sender, EventArgs e)
        {
            // Run follows the same permission and row checks as cancel, but sends status 1.
            if ((!JMPUB.Pub1.objConnect.DeveloperFlag) && !MainPage.GetPermision(Convert.ToInt32(JMPUB.Pub1.MyUserCode), 2, 527).IsWrite)
            {
                System.Windows.Forms.MessageBox.Show(@"دسترسی ندارید"); return;
            }

            if (gridPromotion.CurrentRow == null || gridPromotion.CurrentRow.RowType != RowType.Record)
                return;

            if (System.Windows.Forms.MessageBox.Show(@"آیا برای اجرا مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                return;

            SqlParameter[] Pr = new SqlParameter[5];
            for (int j = 0; j < Pr.Length; j++)
            {
                Pr[j] = new SqlParameter();
            }
            Pr[0].Value = gridPromotion.GetValue("PromotionID").ToString();
            Pr[0].ParameterName = "@PromotionID";
            Pr[0].SqlDbType = SqlDbType.Int;
            Pr[1].Value = 1;
            Pr[1].ParameterName = "@PromotionStatus";
            Pr[1].SqlDbType = SqlDbType.Int;
            Pr[2].Value = 0;
            Pr[2].ParameterName = "@OK";
            Pr[2].SqlDbType = SqlDbType.Int;
            Pr[2].Direction = ParameterDirection.Output;
            Pr[3].Value = 0;
            Pr[3].ParameterName = "@ErrorMessage";
            Pr[3].SqlDbType = SqlDbType.NVarChar;
            Pr[3].Direction = ParameterDirection.Output;
            Pr[3].Size = 300;
            Pr[4].Value = JMPUB.Pub1.MyUserCode;
            Pr[4].ParameterName = "@UserCode";
            Pr[4].SqlDbType = SqlDbType.Int;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionStatus", Pr);
            // An @OK of 2 means the procedure reported a result that needs the overlap check
            // below. This branch does not start a reload.
            if (int.Parse(Pr[2].Value.ToString()) == 2)
            {

                DataTable dt = new DataTable();
                // Finds other active promotions that overlap in dates and share basket goods,
                // limited on both sides to conditions with CalculateID 1 and a ConditionType other
                // than 2. Conditions outside that filter never appear here.
                dt = Utility.DataAdapter(@"DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
select distinct p.PromotionID ,b.GoodCode from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where p.PromotionStatus=1 and isnull(c.ConStatus,0)<>1 and 
(('" + gridPromotion.GetValue("StartDate").ToString() + @"' between p.StartDate and p.EndDate) or ('" + gridPromotion.GetValue("EndDate").ToString() + @"' 
between p.StartDate and p.EndDate) 
--or (@sdate < p.StartDate ) or (@ndate > p.EndDate)
) 
and p.PromotionID <> " + gridPromotion.GetValue("PromotionID").ToString() + @" AND   (c.CalculateID = 1 AND ConditionType <> 2) 
and b.GoodCode in (select distinct b.GoodCode from S_PromotionHeader p inner join 
S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where  p.PromotionID = " + gridPromotion.GetValue("PromotionID").ToString() + @" and isnull(c.ConStatus,0)<>1) AND      (c.CalculateID = 1 AND  ConditionType <> 2)");

                String str = "کالای تکراری غیر حجمی : \n";
                // Puts one "GoodCode :: PromotionID" pair on each line.
                for (int i = 0; i < dt.Rows.Count; i++)
                {

                    str = str + dt.Rows[i]["GoodCode"].ToString() + " :: " + dt.Rows[i]["PromotionID"].ToString() + " \n";
                }

                // Any answer other than No disables the listed conditions.
                if (System.Windows.Forms.MessageBox.Show(str + "آیا تمایل به غیر فعال کردن این کالاها دارید؟",
                         "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != System.Windows.Forms.DialogResult.No)
                {
                    // Sets ConStatus=1 on the matching conditions of the other promotions and logs
                    // the user name (trimmed, quotes doubled), the server time as HH:mm and
                    // dbo.SDate's date. The WHERE clause repeats the filter of the listing query.
                    Utility.ExecutCommand(@"declare @time char(5)=(select convert(char(5),cast (GETDATE() as time)))
DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
update c set c.ConStatus=1,ConStatusLog=N'" + JMPUB.Pub1.MyUserName.Trim().Replace("'", "''") + @"'+ ' : '+ @time +' : '+ @CurDate from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where p.PromotionStatus=1 and isnull(c.ConStatus,0)<>1 and 
(('" + gridPromotion.GetValue("StartDate").ToString() + @"' between p.StartDate and p.EndDate) or ('" + gridPromotion.GetValue("EndDate").ToString() + @"' 
between p.StartDate and p.EndDate) 
--or (@sdate < p.StartDate ) or (@ndate > p.EndDate)
) 
and p.PromotionID <> " + gridPromotion.GetValue("PromotionID").ToString() + @" AND   (c.CalculateID = 1 AND ConditionType <> 2) 
and b.GoodCode in (select distinct b.GoodCode from S_PromotionHeader p inner join S_PromotionConditions c on c.PromotionID=p.PromotionID 
inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where  p.PromotionID = " + gridPromotion.GetValue("PromotionID").ToString() + @" and isnull(c.ConStatus,0)<>1 AND      (c.CalculateID = 1 AND  ConditionType <> 2)) ");
                }

            }
            else
                if (int.Parse(Pr[2].Value.ToString()) != 0)
                {
                    // A non-zero @OK other than 2 reloads the list.
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                    radGroupBox1.Enabled = false;
                    gridPromotion.Enabled = false;
                    BackWorkLoad.RunWorkerAsync();
                }
                else
                {
                    // @OK 0 shows the procedure's error text.
                    System.Windows.Forms.MessageBox.Show(Pr[3].Value.ToString());
                }
        }

        /// <summary>
        /// Disposes the designer container's components before the base form disposes.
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
        /// Builds the layout and wires events. radMenuItem1 reloads, 2 creates, 3 edits, 4 deletes,
        /// 6 exports, 7 runs, 8 cancels, btnCopy copies, 5 opens a test form and 9 closes.
        /// cmbProType's three items are added in the order whose RowIndex btnOk_Click relies on,
        /// gridCondition and gridCredit get their row handlers, and the form gets FormClosing.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridPromotion_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPromotion_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPromotionHeader));
            Janus.Windows.GridEX.GridEXLayout gridPrize_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPrize_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.Image");
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.Image");
            Janus.Windows.GridEX.GridEXLayout gridCondition_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Telerik.WinControls.UI.RadCheckedListDataItem radCheckedListDataItem1 = new Telerik.WinControls.UI.RadCheckedListDataItem();
            Telerik.WinControls.UI.RadCheckedListDataItem radCheckedListDataItem2 = new Telerik.WinControls.UI.RadCheckedListDataItem();
            Telerik.WinControls.UI.RadCheckedListDataItem radCheckedListDataItem3 = new Telerik.WinControls.UI.RadCheckedListDataItem();
            Janus.Windows.GridEX.GridEXLayout gridLine_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridLine_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.Image");
            Janus.Windows.GridEX.GridEXLayout gridCredit_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridCredit_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            label3 = new System.Windows.Forms.Label();
            label2 = new System.Windows.Forms.Label();
            label1 = new System.Windows.Forms.Label();
            gridPromotion = new Janus.Windows.GridEX.GridEX();
            radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            label4 = new System.Windows.Forms.Label();
            comboBox1 = new System.Windows.Forms.ComboBox();
            radMenu1 = new Telerik.WinControls.UI.RadMenu();
            radMenuItem1 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem2 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem3 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem4 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem6 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem7 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem8 = new Telerik.WinControls.UI.RadMenuItem();
            btnCopy = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem5 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem9 = new Telerik.WinControls.UI.RadMenuItem();
            startdate = new JALNETIXCalendar();
            enddate = new JALNETIXCalendar();
            UCSupplier = new UCSelector();
            radPageView1 = new Telerik.WinControls.UI.RadPageView();
            radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            gridPrize = new Janus.Windows.GridEX.GridEX();
            radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            gridBasket = new Janus.Windows.GridEX.GridEX();
            radGroupBox4 = new Telerik.WinControls.UI.RadGroupBox();
            gridCondition = new Janus.Windows.GridEX.GridEX();
            radPanel1 = new Telerik.WinControls.UI.RadPanel();
            btnOk = new Telerik.WinControls.UI.RadButton();
            ucProd = new UCSelector();
            label5 = new System.Windows.Forms.Label();
            label7 = new System.Windows.Forms.Label();
            cmbProType = new Telerik.WinControls.UI.RadCheckedDropDownList();
            radPageViewPage3 = new Telerik.WinControls.UI.RadPageViewPage();
            gridLine = new Janus.Windows.GridEX.GridEX();
            panel1 = new System.Windows.Forms.Panel();
            rdbDeActive = new System.Windows.Forms.RadioButton();
            radButton3 = new Telerik.WinControls.UI.RadButton();
            radButton2 = new Telerik.WinControls.UI.RadButton();
            radButton1 = new Telerik.WinControls.UI.RadButton();
            rdbActive = new System.Windows.Forms.RadioButton();
            radPageViewPage4 = new Telerik.WinControls.UI.RadPageViewPage();
            gridCredit = new Janus.Windows.GridEX.GridEX();
            radGroupBox5 = new Telerik.WinControls.UI.RadGroupBox();
            radMenu2 = new Telerik.WinControls.UI.RadMenu();
            radMenuItem10 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem11 = new Telerik.WinControls.UI.RadMenuItem();
            radMenuItem12 = new Telerik.WinControls.UI.RadMenuItem();
            label8 = new System.Windows.Forms.Label();
            label10 = new System.Windows.Forms.Label();
            CreditDate = new JALNETIXCalendar();
            UCSupplierCredit = new UCSelector();
            customShape1 = new Telerik.WinControls.OldShapeEditor.CustomShape();
            BackWorkLoad = new System.ComponentModel.BackgroundWorker();
            ((System.ComponentModel.ISupportInitialize)(gridPromotion)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox1)).BeginInit();
            radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(radMenu1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radPageView1)).BeginInit();
            radPageView1.SuspendLayout();
            radPageViewPage1.SuspendLayout();
            radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox3)).BeginInit();
            radGroupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gridPrize)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox2)).BeginInit();
            radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gridBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox4)).BeginInit();
            radGroupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gridCondition)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radPanel1)).BeginInit();
            radPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(cmbProType)).BeginInit();
            radPageViewPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gridLine)).BeginInit();
            panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(radButton3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radButton2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radButton1)).BeginInit();
            radPageViewPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gridCredit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox5)).BeginInit();
            radGroupBox5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(radMenu2)).BeginInit();
            SuspendLayout();
            // 
            // label3
            // 
            label3.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label3.AutoSize = true;
            label3.ForeColor = System.Drawing.Color.Black;
            label3.Location = new System.Drawing.Point(928, 61);
            label3.Name = "label3";
            label3.Size = new System.Drawing.Size(65, 13);
            label3.TabIndex = 4;
            label3.Text = "تامین کننده :";
            // 
            // label2
            // 
            label2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label2.AutoSize = true;
            label2.ForeColor = System.Drawing.Color.Black;
            label2.Location = new System.Drawing.Point(1255, 91);
            label2.Name = "label2";
            label2.Size = new System.Drawing.Size(44, 13);
            label2.TabIndex = 1;
            label2.Text = "تا تاریخ :";
            // 
            // label1
            // 
            label1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label1.AutoSize = true;
            label1.ForeColor = System.Drawing.Color.Black;
            label1.Location = new System.Drawing.Point(1255, 61);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(45, 13);
            label1.TabIndex = 0;
            label1.Text = "از تاریخ :";
            // 
            // gridPromotion
            // 
            gridPromotion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridPromotion.AlternatingColors = true;
            gridPromotion.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.InactiveBorder;
            gridPromotion.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته بندی ستون ها</GroupByBoxInfo></LocalizableData>";
            gridPromotion_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridPromotion_DesignTimeLayout_Reference_0.Instance");
            gridPromotion_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] { gridPromotion_DesignTimeLayout_Reference_0 });
            gridPromotion_DesignTimeLayout.LayoutString = resources.GetString("gridPromotion_DesignTimeLayout.LayoutString");
            gridPromotion.DesignTimeLayout = gridPromotion_DesignTimeLayout;
            gridPromotion.Dock = System.Windows.Forms.DockStyle.Fill;
            gridPromotion.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            gridPromotion.FilterRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
            gridPromotion.Font = new System.Drawing.Font("Tahoma", 8.25F);
            gridPromotion.GroupByBoxVisible = false;
            gridPromotion.Location = new System.Drawing.Point(0, 0);
            gridPromotion.Name = "gridPromotion";
            gridPromotion.Size = new System.Drawing.Size(1300, 374);
            gridPromotion.TabIndex = 13;
            gridPromotion.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridPromotion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            gridPromotion.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(gridPromotion_LinkClicked);
            // 
            // radGroupBox1
            // 
            radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            radGroupBox1.Controls.Add(label4);
            radGroupBox1.Controls.Add(comboBox1);
            radGroupBox1.Controls.Add(radMenu1);
            radGroupBox1.Controls.Add(label1);
            radGroupBox1.Controls.Add(label2);
            radGroupBox1.Controls.Add(startdate);
            radGroupBox1.Controls.Add(enddate);
            radGroupBox1.Controls.Add(label3);
            radGroupBox1.Controls.Add(UCSupplier);
            radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            radGroupBox1.HeaderText = "منوی ابزار";
            radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radGroupBox1.Location = new System.Drawing.Point(0, 0);
            radGroupBox1.Name = "radGroupBox1";
            radGroupBox1.Size = new System.Drawing.Size(1324, 117);
            radGroupBox1.TabIndex = 14;
            radGroupBox1.Text = "منوی ابزار";
            radGroupBox1.ThemeName = "Office2010Blue";
            // 
            // label4
            // 
            label4.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label4.AutoSize = true;
            label4.ForeColor = System.Drawing.Color.Black;
            label4.Location = new System.Drawing.Point(928, 88);
            label4.Name = "label4";
            label4.Size = new System.Drawing.Size(48, 13);
            label4.TabIndex = 39;
            label4.Text = "وضعیت :";
            // 
            // comboBox1
            // 
            comboBox1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            comboBox1.FormattingEnabled = true;
            comboBox1.Items.AddRange(new object[] {
            "جوایز فعال",
            "جوایز موقت",
            "جوایز ابطال شده"});
            comboBox1.Location = new System.Drawing.Point(735, 85);
            comboBox1.Name = "comboBox1";
            comboBox1.Size = new System.Drawing.Size(168, 21);
            comboBox1.TabIndex = 38;
            // 
            // radMenu1
            // 
            radMenu1.AutoSize = false;
            radMenu1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radMenu1.Items.AddRange(new Telerik.WinControls.RadItem[] {
            radMenuItem1,
            radMenuItem2,
            radMenuItem3,
            radMenuItem4,
            radMenuItem6,
            radMenuItem7,
            radMenuItem8,
            btnCopy,
            radMenuItem5,
            radMenuItem9});
            radMenu1.Location = new System.Drawing.Point(2, 18);
            radMenu1.Name = "radMenu1";
            radMenu1.Padding = new System.Windows.Forms.Padding(2, 2, 0, 0);
            radMenu1.Size = new System.Drawing.Size(1320, 30);
            radMenu1.TabIndex = 37;
            radMenu1.Text = "radMenu1";
            radMenu1.ThemeName = "ControlDefault";
            // 
            // radMenuItem1
            // 
            radMenuItem1.AccessibleDescription = "بازیابی اطلاعات";
            radMenuItem1.AccessibleName = "بازیابی اطلاعات";
            radMenuItem1.AutoSize = false;
            radMenuItem1.Bounds = new System.Drawing.Rectangle(0, 0, 105, 30);
            radMenuItem1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds;
            radMenuItem1.Image = global::ZenriRia.Properties.Resources.searchnext;
            radMenuItem1.Name = "radMenuItem1";
            radMenuItem1.Text = "بازیابی اطلاعات";
            radMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem1.Click += new System.EventHandler(uiButton1_Click);
            // 
            // radMenuItem2
            // 
            radMenuItem2.AccessibleDescription = "جدید";
            radMenuItem2.AccessibleName = "جدید";
            radMenuItem2.AutoSize = false;
            radMenuItem2.Bounds = new System.Drawing.Rectangle(0, 0, 75, 30);
            radMenuItem2.Image = global::ZenriRia.Properties.Resources._1434298316_add;
            radMenuItem2.Name = "radMenuItem2";
            radMenuItem2.Text = "جـــــدید";
            radMenuItem2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem2.Click += new System.EventHandler(uiButton3_Click);
            // 
            // radMenuItem3
            // 
            radMenuItem3.AccessibleDescription = "ویرایش";
            radMenuItem3.AccessibleName = "ویرایش";
            radMenuItem3.AutoSize = false;
            radMenuItem3.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            radMenuItem3.Image = global::ZenriRia.Properties.Resources._1434297766_Edit_16x16;
            radMenuItem3.Name = "radMenuItem3";
            radMenuItem3.Text = "ویــــرایش";
            radMenuItem3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem3.Click += new System.EventHandler(uiButton2_Click);
            // 
            // radMenuItem4
            // 
            radMenuItem4.AccessibleDescription = "حذف";
            radMenuItem4.AccessibleName = "حذف";
            radMenuItem4.AutoSize = false;
            radMenuItem4.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            radMenuItem4.Image = global::ZenriRia.Properties.Resources._1434298155_trash;
            radMenuItem4.Name = "radMenuItem4";
            radMenuItem4.Text = "حــــــذف";
            radMenuItem4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem4.Click += new System.EventHandler(uiButton5_Click);
            // 
            // radMenuItem6
            // 
            radMenuItem6.AccessibleDescription = "خروجی اکسل";
            radMenuItem6.AccessibleName = "خروجی اکسل";
            radMenuItem6.AutoSize = false;
            radMenuItem6.Bounds = new System.Drawing.Rectangle(0, 0, 100, 30);
            radMenuItem6.Image = global::ZenriRia.Properties.Resources.doc_excel1;
            radMenuItem6.Name = "radMenuItem6";
            radMenuItem6.Text = "خروجی اکسل";
            radMenuItem6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem6.Click += new System.EventHandler(radMenuItem6_Click);
            // 
            // radMenuItem7
            // 
            radMenuItem7.AccessibleDescription = "تایید درخواست";
            radMenuItem7.AccessibleName = "تایید درخواست";
            radMenuItem7.AutoSize = false;
            radMenuItem7.Bounds = new System.Drawing.Rectangle(0, 0, 86, 30);
            radMenuItem7.Image = global::ZenriRia.Properties.Resources._1434299074_tick_circle_frame;
            radMenuItem7.Name = "radMenuItem7";
            radMenuItem7.Text = "اجـــــــرا";
            radMenuItem7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem7.Click += new System.EventHandler(uiButton7_Click);
            // 
            // radMenuItem8
            // 
            radMenuItem8.AccessibleDescription = "جاپ";
            radMenuItem8.AccessibleName = "جاپ";
            radMenuItem8.AutoSize = false;
            radMenuItem8.Bounds = new System.Drawing.Rectangle(0, 0, 78, 30);
            radMenuItem8.Image = global::ZenriRia.Properties.Resources.delete;
            radMenuItem8.Name = "radMenuItem8";
            radMenuItem8.Text = "ابـــــطال";
            radMenuItem8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem8.Click += new System.EventHandler(uiButton6_Click);
            // 
            // btnCopy
            // 
            btnCopy.AccessibleDescription = "کپی از بخشنامه جوایز";
            btnCopy.AccessibleName = "کپی از بخشنامه جوایز";
            btnCopy.AutoSize = false;
            btnCopy.Bounds = new System.Drawing.Rectangle(0, 0, 112, 30);
            btnCopy.Image = global::ZenriRia.Properties.Resources.camera;
            btnCopy.Name = "btnCopy";
            btnCopy.Text = "کپی از بخشنامه ";
            btnCopy.Click += new System.EventHandler(btnCopy_Click);
            // 
            // radMenuItem5
            // 
            radMenuItem5.AccessibleDescription = "تست جوایز";
            radMenuItem5.AccessibleName = "تست جوایز";
            radMenuItem5.AutoSize = false;
            radMenuItem5.Bounds = new System.Drawing.Rectangle(0, 0, 90, 30);
            radMenuItem5.Image = global::ZenriRia.Properties.Resources.ok;
            radMenuItem5.Name = "radMenuItem5";
            radMenuItem5.Text = "تست جوایز";
            radMenuItem5.Click += new System.EventHandler(radMenuItem5_Click);
            // 
            // radMenuItem9
            // 
            radMenuItem9.AccessibleDescription = "خروج";
            radMenuItem9.AccessibleName = "خروج";
            radMenuItem9.AutoSize = false;
            radMenuItem9.Bounds = new System.Drawing.Rectangle(0, 0, 60, 30);
            radMenuItem9.Image = global::ZenriRia.Properties.Resources.exit1;
            radMenuItem9.Name = "radMenuItem9";
            radMenuItem9.Text = "خروج";
            radMenuItem9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem9.Click += new System.EventHandler(uiButton4_Click);
            // 
            // startdate
            // 
            startdate.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            startdate.BackColor = System.Drawing.Color.White;
            startdate.CalendarType = CalendarType.Grid;
            startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            startdate.GregorianDate = new System.DateTime(0L);
            startdate.IntDate = 13940306;
            startdate.Location = new System.Drawing.Point(1006, 57);
            startdate.Name = "startdate";
            startdate.PersianDay = 6;
            startdate.PersianMonth = 3;
            startdate.Persianyear = 1394;
            startdate.PickerStyle = true;
            startdate.ShowDayText = true;
            startdate.Size = new System.Drawing.Size(247, 21);
            startdate.TabIndex = 2;
            startdate.TextDate = "1394/03/06";
            startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            enddate.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            enddate.BackColor = System.Drawing.Color.White;
            enddate.CalendarType = CalendarType.Grid;
            enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            enddate.GregorianDate = new System.DateTime(0L);
            enddate.IntDate = 13940306;
            enddate.Location = new System.Drawing.Point(1006, 86);
            enddate.Name = "enddate";
            enddate.PersianDay = 6;
            enddate.PersianMonth = 3;
            enddate.Persianyear = 1394;
            enddate.PickerStyle = true;
            enddate.ShowDayText = true;
            enddate.Size = new System.Drawing.Size(247, 21);
            enddate.TabIndex = 3;
            enddate.TextDate = "1394/03/06";
            enddate.UpDownVisible = true;
            // 
            // UCSupplier
            // 
            UCSupplier.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            UCSupplier.ID = "-1";
            UCSupplier.IsContinuGoodCode = false;
            UCSupplier.IsGroup = false;
            UCSupplier.Location = new System.Drawing.Point(357, 56);
            UCSupplier.MultiSelect = false;
            UCSupplier.Name = "UCSupplier";
            UCSupplier.ShowInfo = false;
            UCSupplier.ShowNavigat = false;
            UCSupplier.Size = new System.Drawing.Size(569, 23);
            UCSupplier.StrWhere = "";
            UCSupplier.TabIndex = 6;
            UCSupplier.TableName = UCSelector.TableMainName.Supplier;
            UCSupplier.txtIDReadOnly = false;
            UCSupplier.Value = "";
            // 
            // radPageView1
            // 
            radPageView1.Controls.Add(radPageViewPage1);
            radPageView1.Controls.Add(radPageViewPage2);
            radPageView1.Controls.Add(radPageViewPage3);
            radPageView1.Controls.Add(radPageViewPage4);
            radPageView1.DefaultPage = radPageViewPage1;
            radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            radPageView1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            radPageView1.Location = new System.Drawing.Point(0, 117);
            radPageView1.Name = "radPageView1";
            radPageView1.SelectedPage = radPageViewPage1;
            radPageView1.Size = new System.Drawing.Size(1324, 426);
            radPageView1.TabIndex = 15;
            radPageView1.Text = "radPageView1";
            radPageView1.ThemeName = "Office2010Blue";
            ((Telerik.WinControls.UI.RadPageViewStripElement)(radPageView1.GetChildAt(0))).StripButtons = Telerik.WinControls.UI.StripViewButtons.None;
            // 
            // radPageViewPage1
            // 
            radPageViewPage1.Controls.Add(gridPromotion);
            radPageViewPage1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            radPageViewPage1.ItemSize = new System.Drawing.SizeF(133F, 30F);
            radPageViewPage1.Location = new System.Drawing.Point(12, 40);
            radPageViewPage1.Name = "radPageViewPage1";
            radPageViewPage1.Size = new System.Drawing.Size(1300, 374);
            radPageViewPage1.Text = "لیست جوایز و تحفیفات";
            // 
            // radPageViewPage2
            // 
            radPageViewPage2.Controls.Add(radGroupBox3);
            radPageViewPage2.Controls.Add(radGroupBox2);
            radPageViewPage2.Controls.Add(radGroupBox4);
            radPageViewPage2.ItemSize = new System.Drawing.SizeF(126F, 30F);
            radPageViewPage2.Location = new System.Drawing.Point(10, 37);
            radPageViewPage2.Name = "radPageViewPage2";
            radPageViewPage2.Size = new System.Drawing.Size(1303, 378);
            radPageViewPage2.Text = "مرور جوایز و تخفیفات";
            // 
            // radGroupBox3
            // 
            radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            radGroupBox3.Controls.Add(gridPrize);
            radGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill;
            radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radGroupBox3.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            radGroupBox3.HeaderText = "جایزه اعطایی";
            radGroupBox3.Location = new System.Drawing.Point(0, 135);
            radGroupBox3.Name = "radGroupBox3";
            radGroupBox3.Size = new System.Drawing.Size(757, 243);
            radGroupBox3.TabIndex = 11;
            radGroupBox3.Text = "جایزه اعطایی";
            radGroupBox3.ThemeName = "Office2010Blue";
            // 
            // gridPrize
            // 
            gridPrize.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridPrize.AlternatingColors = true;
            gridPrize.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridPrize_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridPrize_DesignTimeLayout_Reference_0.Instance");
            gridPrize_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] { gridPrize_DesignTimeLayout_Reference_0 });
            gridPrize_DesignTimeLayout.LayoutString = resources.GetString("gridPrize_DesignTimeLayout.LayoutString");
            gridPrize.DesignTimeLayout = gridPrize_DesignTimeLayout;
            gridPrize.Dock = System.Windows.Forms.DockStyle.Fill;
            gridPrize.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            gridPrize.GroupByBoxVisible = false;
            gridPrize.Location = new System.Drawing.Point(2, 18);
            gridPrize.Name = "gridPrize";
            gridPrize.Size = new System.Drawing.Size(753, 223);
            gridPrize.TabIndex = 13;
            // 
            // radGroupBox2
            // 
            radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            radGroupBox2.Controls.Add(gridBasket);
            radGroupBox2.Dock = System.Windows.Forms.DockStyle.Top;
            radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radGroupBox2.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            radGroupBox2.HeaderText = "کالاهای مشمول شرط";
            radGroupBox2.Location = new System.Drawing.Point(0, 0);
            radGroupBox2.Name = "radGroupBox2";
            radGroupBox2.Size = new System.Drawing.Size(757, 135);
            radGroupBox2.TabIndex = 10;
            radGroupBox2.Text = "کالاهای مشمول شرط";
            radGroupBox2.ThemeName = "Office2010Blue";
            // 
            // gridBasket
            // 
            gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridBasket.AlternatingColors = true;
            gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridBasket_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance");
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] { gridBasket_DesignTimeLayout_Reference_0 });
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            gridBasket.GroupByBoxVisible = false;
            gridBasket.Location = new System.Drawing.Point(2, 18);
            gridBasket.Name = "gridBasket";
            gridBasket.Size = new System.Drawing.Size(753, 115);
            gridBasket.TabIndex = 12;
            gridBasket.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // radGroupBox4
            // 
            radGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            radGroupBox4.BackColor = System.Drawing.Color.LightBlue;
            radGroupBox4.Controls.Add(gridCondition);
            radGroupBox4.Controls.Add(radPanel1);
            radGroupBox4.Dock = System.Windows.Forms.DockStyle.Right;
            radGroupBox4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radGroupBox4.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            radGroupBox4.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            radGroupBox4.HeaderText = "شروط دریافت جایزه";
            radGroupBox4.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radGroupBox4.Location = new System.Drawing.Point(757, 0);
            radGroupBox4.Name = "radGroupBox4";
            radGroupBox4.Size = new System.Drawing.Size(546, 378);
            radGroupBox4.TabIndex = 9;
            radGroupBox4.Text = "شروط دریافت جایزه";
            radGroupBox4.ThemeName = "Office2010Blue";
            // 
            // gridCondition
            // 
            gridCondition.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridCondition.AlternatingColors = true;
            gridCondition.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            gridCondition_DesignTimeLayout.LayoutString = resources.GetString("gridCondition_DesignTimeLayout.LayoutString");
            gridCondition.DesignTimeLayout = gridCondition_DesignTimeLayout;
            gridCondition.Dock = System.Windows.Forms.DockStyle.Fill;
            gridCondition.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            gridCondition.GroupByBoxVisible = false;
            gridCondition.Location = new System.Drawing.Point(2, 123);
            gridCondition.Name = "gridCondition";
            gridCondition.Size = new System.Drawing.Size(542, 253);
            gridCondition.TabIndex = 0;
            gridCondition.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            gridCondition.CurrentCellChanged += new System.EventHandler(gridCondition_CurrentCellChanged);
            // 
            // radPanel1
            // 
            radPanel1.Controls.Add(btnOk);
            radPanel1.Controls.Add(ucProd);
            radPanel1.Controls.Add(label5);
            radPanel1.Controls.Add(label7);
            radPanel1.Controls.Add(cmbProType);
            radPanel1.Dock = System.Windows.Forms.DockStyle.Top;
            radPanel1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radPanel1.Location = new System.Drawing.Point(2, 18);
            radPanel1.Name = "radPanel1";
            radPanel1.Size = new System.Drawing.Size(542, 105);
            radPanel1.TabIndex = 1;
            radPanel1.ThemeName = "Office2010Blue";
            // 
            // btnOk
            // 
            btnOk.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            btnOk.Image = global::ZenriRia.Properties.Resources.searchnext;
            btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            btnOk.Location = new System.Drawing.Point(28, 65);
            btnOk.Name = "btnOk";
            btnOk.Size = new System.Drawing.Size(436, 34);
            btnOk.TabIndex = 55;
            btnOk.Text = "بازیابی اطلاعات";
            btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            btnOk.ThemeName = "Breeze";
            btnOk.Click += new System.EventHandler(btnOk_Click);
            // 
            // ucProd
            // 
            ucProd.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            ucProd.ID = "-1";
            ucProd.IsContinuGoodCode = false;
            ucProd.IsGroup = false;
            ucProd.Location = new System.Drawing.Point(28, 35);
            ucProd.MultiSelect = false;
            ucProd.Name = "ucProd";
            ucProd.ShowInfo = false;
            ucProd.ShowNavigat = true;
            ucProd.Size = new System.Drawing.Size(433, 25);
            ucProd.StrWhere = "";
            ucProd.TabIndex = 54;
            ucProd.TableName = UCSelector.TableMainName.Product;
            ucProd.txtIDReadOnly = false;
            ucProd.Value = "";
            // 
            // label5
            // 
            label5.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label5.AutoSize = true;
            label5.ForeColor = System.Drawing.Color.Black;
            label5.Location = new System.Drawing.Point(467, 40);
            label5.Name = "label5";
            label5.Size = new System.Drawing.Size(29, 13);
            label5.TabIndex = 53;
            label5.Text = "کالا :";
            // 
            // label7
            // 
            label7.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label7.AutoSize = true;
            label7.ForeColor = System.Drawing.Color.Black;
            label7.Location = new System.Drawing.Point(467, 11);
            label7.Name = "label7";
            label7.Size = new System.Drawing.Size(55, 13);
            label7.TabIndex = 52;
            label7.Text = "نوع شرط :";
            // 
            // cmbProType
            // 
            cmbProType.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radCheckedListDataItem1.Text = "خـــــــــطی - تعدادی";
            radCheckedListDataItem2.Text = "خـــــــــطی - ریالی";
            radCheckedListDataItem3.Text = "حجــــــــــمی";
            cmbProType.Items.Add(radCheckedListDataItem1);
            cmbProType.Items.Add(radCheckedListDataItem2);
            cmbProType.Items.Add(radCheckedListDataItem3);
            cmbProType.Location = new System.Drawing.Point(28, 9);
            cmbProType.Name = "cmbProType";
            cmbProType.Size = new System.Drawing.Size(433, 20);
            cmbProType.TabIndex = 51;
            // 
            // radPageViewPage3
            // 
            radPageViewPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            radPageViewPage3.Controls.Add(gridLine);
            radPageViewPage3.Controls.Add(panel1);
            radPageViewPage3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radPageViewPage3.ItemSize = new System.Drawing.SizeF(111F, 30F);
            radPageViewPage3.Location = new System.Drawing.Point(12, 40);
            radPageViewPage3.Name = "radPageViewPage3";
            radPageViewPage3.Size = new System.Drawing.Size(1300, 374);
            radPageViewPage3.Text = "لیست جوایز خطی";
            // 
            // gridLine
            // 
            gridLine.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridLine.AlternatingColors = true;
            gridLine.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridLine.AlternatingRowFormatStyle.Key = "ConditionID";
            gridLine_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridLine_DesignTimeLayout_Reference_0.Instance");
            gridLine_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] { gridLine_DesignTimeLayout_Reference_0 });
            gridLine_DesignTimeLayout.LayoutString = resources.GetString("gridLine_DesignTimeLayout.LayoutString");
            gridLine.DesignTimeLayout = gridLine_DesignTimeLayout;
            gridLine.Dock = System.Windows.Forms.DockStyle.Fill;
            gridLine.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            gridLine.Font = new System.Drawing.Font("Tahoma", 9F);
            gridLine.GroupByBoxVisible = false;
            gridLine.Location = new System.Drawing.Point(0, 35);
            gridLine.Name = "gridLine";
            gridLine.Size = new System.Drawing.Size(1296, 335);
            gridLine.TabIndex = 15;
            gridLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // panel1
            // 
            panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            panel1.Controls.Add(rdbDeActive);
            panel1.Controls.Add(radButton3);
            panel1.Controls.Add(radButton2);
            panel1.Controls.Add(radButton1);
            panel1.Controls.Add(rdbActive);
            panel1.Dock = System.Windows.Forms.DockStyle.Top;
            panel1.Location = new System.Drawing.Point(0, 0);
            panel1.Name = "panel1";
            panel1.Size = new System.Drawing.Size(1296, 35);
            panel1.TabIndex = 16;
            // 
            // rdbDeActive
            // 
            rdbDeActive.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            rdbDeActive.AutoSize = true;
            rdbDeActive.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            rdbDeActive.Location = new System.Drawing.Point(1029, 9);
            rdbDeActive.Name = "rdbDeActive";
            rdbDeActive.Size = new System.Drawing.Size(92, 18);
            rdbDeActive.TabIndex = 1;
            rdbDeActive.Text = "جوایز موقت";
            rdbDeActive.UseVisualStyleBackColor = true;
            // 
            // radButton3
            // 
            radButton3.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            radButton3.Image = global::ZenriRia.Properties.Resources._1434297819_Print_16x16;
            radButton3.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radButton3.Location = new System.Drawing.Point(435, 3);
            radButton3.Name = "radButton3";
            radButton3.Size = new System.Drawing.Size(170, 26);
            radButton3.TabIndex = 58;
            radButton3.Text = "چاپ";
            radButton3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            radButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radButton3.ThemeName = "Breeze";
            radButton3.Click += new System.EventHandler(radButton3_Click);
            // 
            // radButton2
            // 
            radButton2.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            radButton2.Image = global::ZenriRia.Properties.Resources.doc_excel;
            radButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radButton2.Location = new System.Drawing.Point(636, 4);
            radButton2.Name = "radButton2";
            radButton2.Size = new System.Drawing.Size(170, 26);
            radButton2.TabIndex = 57;
            radButton2.Text = "خروجی اکسل";
            radButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            radButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radButton2.ThemeName = "Breeze";
            radButton2.Click += new System.EventHandler(radButton2_Click);
            // 
            // radButton1
            // 
            radButton1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            radButton1.Image = global::ZenriRia.Properties.Resources.searchnext;
            radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radButton1.Location = new System.Drawing.Point(832, 4);
            radButton1.Name = "radButton1";
            radButton1.Size = new System.Drawing.Size(170, 26);
            radButton1.TabIndex = 56;
            radButton1.Text = "بازیابی اطلاعات";
            radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radButton1.ThemeName = "Breeze";
            radButton1.Click += new System.EventHandler(radButton1_Click);
            // 
            // rdbActive
            // 
            rdbActive.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            rdbActive.AutoSize = true;
            rdbActive.Checked = true;
            rdbActive.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            rdbActive.Location = new System.Drawing.Point(1150, 9);
            rdbActive.Name = "rdbActive";
            rdbActive.Size = new System.Drawing.Size(86, 18);
            rdbActive.TabIndex = 0;
            rdbActive.TabStop = true;
            rdbActive.Text = "جوایز فعال";
            rdbActive.UseVisualStyleBackColor = true;
            // 
            // radPageViewPage4
            // 
            radPageViewPage4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            radPageViewPage4.Controls.Add(gridCredit);
            radPageViewPage4.Controls.Add(radGroupBox5);
            radPageViewPage4.Image = global::ZenriRia.Properties.Resources.database_add_icon;
            radPageViewPage4.ItemSize = new System.Drawing.SizeF(178F, 30F);
            radPageViewPage4.Location = new System.Drawing.Point(12, 40);
            radPageViewPage4.Name = "radPageViewPage4";
            radPageViewPage4.Size = new System.Drawing.Size(1300, 374);
            radPageViewPage4.Text = "مدیریت فرجه های فروش کالا";
            // 
            // gridCredit
            // 
            gridCredit.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridCredit.AlternatingColors = true;
            gridCredit.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LightYellow;
            gridCredit_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridCredit_DesignTimeLayout_Reference_0.Instance");
            gridCredit_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] { gridCredit_DesignTimeLayout_Reference_0 });
            gridCredit_DesignTimeLayout.LayoutString = resources.GetString("gridCredit_DesignTimeLayout.LayoutString");
            gridCredit.DesignTimeLayout = gridCredit_DesignTimeLayout;
            gridCredit.Dock = System.Windows.Forms.DockStyle.Fill;
            gridCredit.Font = new System.Drawing.Font("Tahoma", 9F);
            gridCredit.GroupByBoxVisible = false;
            gridCredit.Location = new System.Drawing.Point(0, 88);
            gridCredit.Name = "gridCredit";
            gridCredit.Size = new System.Drawing.Size(1296, 282);
            gridCredit.TabIndex = 16;
            gridCredit.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridCredit.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            gridCredit.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(gridCredit_LoadingRow);
            // 
            // radGroupBox5
            // 
            radGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            radGroupBox5.BackColor = System.Drawing.Color.LightBlue;
            radGroupBox5.Controls.Add(radMenu2);
            radGroupBox5.Controls.Add(label8);
            radGroupBox5.Controls.Add(label10);
            radGroupBox5.Controls.Add(CreditDate);
            radGroupBox5.Controls.Add(UCSupplierCredit);
            radGroupBox5.Dock = System.Windows.Forms.DockStyle.Top;
            radGroupBox5.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radGroupBox5.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            radGroupBox5.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            radGroupBox5.HeaderText = "منوی ابزار";
            radGroupBox5.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radGroupBox5.Location = new System.Drawing.Point(0, 0);
            radGroupBox5.Name = "radGroupBox5";
            radGroupBox5.Size = new System.Drawing.Size(1296, 88);
            radGroupBox5.TabIndex = 15;
            radGroupBox5.Text = "منوی ابزار";
            radGroupBox5.ThemeName = "Office2010Blue";
            // 
            // radMenu2
            // 
            radMenu2.AutoSize = false;
            radMenu2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radMenu2.Items.AddRange(new Telerik.WinControls.RadItem[] {
            radMenuItem10,
            radMenuItem11,
            radMenuItem12});
            radMenu2.Location = new System.Drawing.Point(2, 18);
            radMenu2.Name = "radMenu2";
            radMenu2.Size = new System.Drawing.Size(1292, 30);
            radMenu2.TabIndex = 37;
            radMenu2.Text = "radMenu2";
            radMenu2.ThemeName = "Office2010Blue";
            // 
            // radMenuItem10
            // 
            radMenuItem10.AccessibleDescription = "بازیابی اطلاعات";
            radMenuItem10.AccessibleName = "بازیابی اطلاعات";
            radMenuItem10.AutoSize = false;
            radMenuItem10.Bounds = new System.Drawing.Rectangle(0, 0, 105, 30);
            radMenuItem10.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds;
            radMenuItem10.Image = global::ZenriRia.Properties.Resources.searchnext;
            radMenuItem10.Name = "radMenuItem10";
            radMenuItem10.Text = "بازیابی اطلاعات";
            radMenuItem10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem10.Click += new System.EventHandler(radMenuItem10_Click);
            // 
            // radMenuItem11
            // 
            radMenuItem11.AccessibleDescription = "جدید";
            radMenuItem11.AccessibleName = "جدید";
            radMenuItem11.AutoSize = false;
            radMenuItem11.Bounds = new System.Drawing.Rectangle(0, 0, 75, 30);
            radMenuItem11.Image = global::ZenriRia.Properties.Resources._1434298316_add;
            radMenuItem11.Name = "radMenuItem11";
            radMenuItem11.Text = "جـــــدید";
            radMenuItem11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radMenuItem11.Click += new System.EventHandler(radMenuItem11_Click);
            // 
            // radMenuItem12
            // 
            radMenuItem12.AccessibleDescription = "خروجی اکسل";
            radMenuItem12.AccessibleName = "خروجی اکسل";
            radMenuItem12.Image = global::ZenriRia.Properties.Resources.doc_excel;
            radMenuItem12.Name = "radMenuItem12";
            radMenuItem12.Text = "خروجی اکسل";
            radMenuItem12.Click += new System.EventHandler(radMenuItem12_Click);
            // 
            // label8
            // 
            label8.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label8.AutoSize = true;
            label8.ForeColor = System.Drawing.Color.Black;
            label8.Location = new System.Drawing.Point(1227, 61);
            label8.Name = "label8";
            label8.Size = new System.Drawing.Size(47, 13);
            label8.TabIndex = 0;
            label8.Text = "در تاریخ :";
            // 
            // label10
            // 
            label10.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label10.AutoSize = true;
            label10.ForeColor = System.Drawing.Color.Black;
            label10.Location = new System.Drawing.Point(907, 61);
            label10.Name = "label10";
            label10.Size = new System.Drawing.Size(65, 13);
            label10.TabIndex = 4;
            label10.Text = "تامین کننده :";
            // 
            // CreditDate
            // 
            CreditDate.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            CreditDate.BackColor = System.Drawing.Color.White;
            CreditDate.CalendarType = CalendarType.Grid;
            CreditDate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            CreditDate.GregorianDate = new System.DateTime(0L);
            CreditDate.IntDate = 13940306;
            CreditDate.Location = new System.Drawing.Point(978, 57);
            CreditDate.Name = "CreditDate";
            CreditDate.PersianDay = 6;
            CreditDate.PersianMonth = 3;
            CreditDate.Persianyear = 1394;
            CreditDate.PickerStyle = false;
            CreditDate.ShowDayText = false;
            CreditDate.Size = new System.Drawing.Size(247, 20);
            CreditDate.TabIndex = 2;
            CreditDate.TextDate = "1394/03/06";
            CreditDate.UpDownVisible = true;
            // 
            // UCSupplierCredit
            // 
            UCSupplierCredit.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            UCSupplierCredit.ID = "-1";
            UCSupplierCredit.IsContinuGoodCode = false;
            UCSupplierCredit.IsGroup = false;
            UCSupplierCredit.Location = new System.Drawing.Point(5, 56);
            UCSupplierCredit.MultiSelect = false;
            UCSupplierCredit.Name = "UCSupplierCredit";
            UCSupplierCredit.ShowInfo = false;
            UCSupplierCredit.ShowNavigat = false;
            UCSupplierCredit.Size = new System.Drawing.Size(896, 22);
            UCSupplierCredit.StrWhere = "";
            UCSupplierCredit.TabIndex = 6;
            UCSupplierCredit.TableName = UCSelector.TableMainName.Supplier;
            UCSupplierCredit.txtIDReadOnly = false;
            UCSupplierCredit.Value = "";
            // 
            // customShape1
            // 
            customShape1.Dimension = new System.Drawing.Rectangle(0, 0, 0, 0);
            // 
            // BackWorkLoad
            // 
            BackWorkLoad.WorkerSupportsCancellation = true;
            BackWorkLoad.DoWork += new System.ComponentModel.DoWorkEventHandler(BackWorkLoad_DoWork);
            BackWorkLoad.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(BackWorkLoad_RunWorkerCompleted);
            // 
            // FrmPromotionHeader
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            BackColor = System.Drawing.SystemColors.ActiveCaption;
            ClientSize = new System.Drawing.Size(1324, 543);
            Controls.Add(radPageView1);
            Controls.Add(radGroupBox1);
            Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            Name = "FrmPromotionHeader";
            RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            Text = "لیست جوایز و تخفیفات";
            FormClosing += new System.Windows.Forms.FormClosingEventHandler(FrmPromotionHeader_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(gridPromotion)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox1)).EndInit();
            radGroupBox1.ResumeLayout(false);
            radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(radMenu1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radPageView1)).EndInit();
            radPageView1.ResumeLayout(false);
            radPageViewPage1.ResumeLayout(false);
            radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(radGroupBox3)).EndInit();
            radGroupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gridPrize)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox2)).EndInit();
            radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gridBasket)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox4)).EndInit();
            radGroupBox4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gridCondition)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radPanel1)).EndInit();
            radPanel1.ResumeLayout(false);
            radPanel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(cmbProType)).EndInit();
            radPageViewPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gridLine)).EndInit();
            panel1.ResumeLayout(false);
            panel1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(radButton3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radButton2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radButton1)).EndInit();
            radPageViewPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gridCredit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(radGroupBox5)).EndInit();
            radGroupBox5.ResumeLayout(false);
            radGroupBox5.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(radMenu2)).EndInit();
            ResumeLayout(false);
        }
    }
}
