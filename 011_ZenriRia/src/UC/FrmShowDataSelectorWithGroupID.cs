/*
 * Shows a modal picker of goods from one category: it loads them from the database into an indexed
 * table, lets the user narrow a Janus grid by code or description prefix, and hands the choice
 * back through read-only properties once the form closes. Load numbers each row with a sequential
 * rowid. In single-select mode the OK path stores the picked row's rowid in rowindex, and SetPreID
 * and SetNextID later step back or forward from that index, wrapping at the ends, so a caller can
 * move to neighbouring goods without reopening the form. In multi-select mode the checked rows are
 * copied into DT instead. Cancel resets ID to "-1".
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using ZenriRia.DistributionSystem.Reports.Sales;

namespace ZenriRia.UC
{
    public class FrmShowDataSelectorWithGroupID : Form
    {
        /// <summary>
        /// The rowid of the last picked row. It stays -1 until OK picks a row, and while it is -1
        /// SetPreID and SetNextID return false without moving.
        /// </summary>
        int rowindex = -1;
        /// <summary>
        /// "-1" means nothing is chosen, and the cancel button sets it back to this.
        /// </summary>
        string id = "-1";
        string value;
        string idpre = "-1";
        string valuepre;
        string idnext = "-1";
        string valuenext;
        string strwhere = "";
        public UCSelector.TableMainName TName { get; set; } 
        /// <summary>
        /// A view over the query result, sorted by ID so that rowid numbering follows code order.
        /// </summary>
        System.Data.DataView dvprod;
        /// <summary>
        /// The grid's data source and the lookup table for navigation. Each row's rowid equals its
        /// position in dvprod, so rowids run from 0 to Rows.Count-1 with no gaps, and the wrap
        /// logic relies on that.
        /// </summary>
        System.Data.DataTable dvindex;
        /// <summary>
        /// A scratch table that holds the single row found by the latest rowid or ID lookup.
        /// </summary>
        System.Data.DataTable tsearch=new System.Data.DataTable();

        private Janus.Windows.GridEX.GridEX gridEX1;
        private Janus.Windows.EditControls.UIGroupBox uiGroupBox1;
        private Janus.Windows.EditControls.UIButton uiButton2;
        private Janus.Windows.EditControls.UIButton uiButton1;
        private Janus.Windows.GridEX.EditControls.EditBox editBox2;
        private Janus.Windows.GridEX.EditControls.EditBox txtID;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.ComponentModel.IContainer components = null;

        public string ID { get { return id; } }
        public string IDPre { get { return idpre; } }
        public string IDNext { get { return idnext; } }
        public string Value { get { return value; } }
        public string ValuePre { get { return valuepre; } }
        public string ValueNext { get { return valuenext; } }
        /// <summary>
        /// Must be set before the form loads, because Load reads it to show or hide the check-box
        /// column.
        /// </summary>
        public bool MultiSelect { get; set; }
        /// <summary>
        /// Filled only by OK in multi-select mode, with the ID and Value text of the checked rows.
        /// It stays null until then.
        /// </summary>
        System.Data.DataTable dtselect;
        public System.Data.DataTable DT { get { return dtselect; } }
        public string StrWhere { get { return strwhere; } set { strwhere = value; } }
        public FrmShowDataSelectorWithGroupID()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Clears both filter boxes and the grid filters and sets id to "-1", so a caller reading
        /// ID sees no selection. Value and rowindex keep their earlier contents.
        /// </summary>
        private void uiButton2_Click(object sender, EventArgs e)
        {
            txtID.Text = "";
            editBox2.Text = "";
            gridEX1.RemoveFilters();
            id = "-1";
            this.Close();
        }


        /// <summary>
        /// Runs the OK path with null arguments, then moves the current row to the first row and
        /// writes true into its first cell.
        /// </summary>
        private void gridEX1_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {
            uiButton1_Click(null, null);
            gridEX1.Row = 0;
            gridEX1.SetValue(0, true);
        }

        string secondid;
        public string SecondID { get { return secondid; } }
        /// <summary>
        /// Moves the selection one rowid back and wraps from 0 to the last row; for example, with 5
        /// rows and rowindex 0, x becomes -1 and then 4. With IsContinuGoodCode true it takes the
        /// previous row whatever its qty. Otherwise it keeps stepping back past rows whose qty text
        /// is "0". It returns false when dvindex is null, when no row passes the qty filter, when
        /// nothing has been picked yet, or when any exception is thrown.
        /// </summary>
        public bool SetPreID(bool IsContinuGoodCode)
        {
            if (dvindex == null) return false;
            int x = rowindex;
            try
            {
                // The query serves only as a guard: an empty result ends the call before any
                // stepping.
                IEnumerable<System.Data.DataRow> query;
                if (IsContinuGoodCode)
                    query = dvindex.Select("qty >= 0");
                else
                    query = dvindex.Select("qty > 0");

                if (query.Count() == 0)
                    return false;

                if (rowindex > -1)
                {
                    if (IsContinuGoodCode)
                    {
                        x -= 1;
                        if (x == -1)
                        {
                            x = dvindex.Rows.Count - 1;
                        }
                        var iv = from myRow in dvindex.AsEnumerable()
                                 where myRow.Field<int>("rowid") == x
                                 select myRow;
                        // Rowids are unique, so exactly one row is copied into tsearch.
                        tsearch = iv.CopyToDataTable();
                    }
                    else
                    {
                        // The loop repeats while the found row's qty text equals "0", so any other
                        // qty text stops it.
                        do
                        {
                            tsearch.Clear();
                            x -= 1;
                            if (x == -1)
                            {
                                x = dvindex.Rows.Count - 1;
                            }
                            var i = from myRow in dvindex.AsEnumerable()
                                    where myRow.Field<int>("rowid") == x
                                    select myRow;
                            tsearch = i.CopyToDataTable();
                        } while (tsearch.Rows[0]["qty"].ToString() == "0");
                    }

                    // rowindex, id and value change only after a row has been found, so an
                    // exception before this point leaves the earlier selection in place.
                    rowindex = x;
                    id = tsearch.Rows[0]["ID"].ToString();
                    value = tsearch.Rows[0]["Value"].ToString();
                    return true;
                }
                return false;
            }
            catch
            {
                return false;
            }
        }
        /// <summary>
        /// Mirrors SetPreID going forward: a step past the last rowid wraps to 0. For example, with
        /// 5 rows and rowindex 4, x becomes 5, which exceeds Count-1 = 4, so x becomes 0. Unlike
        /// SetPreID it has no try/catch, so exceptions reach the caller.
        /// </summary>
        public bool SetNextID(bool IsContinuGoodCode)
        {
            if (dvindex == null) return false;
            int x = rowindex;

            IEnumerable<System.Data.DataRow> query;
            if (IsContinuGoodCode)
                query = dvindex.Select("qty >= 0");
            else
                query = dvindex.Select("qty > 0");

            if (query.Count() == 0)
                return false;
            if (rowindex > -1)
            {
                if (IsContinuGoodCode)
                {
                    x += 1;
                    if (dvindex.Rows.Count - 1 < x)
                    {
                        x = 0;
                    }
                    var iv = from myRow in dvindex.AsEnumerable()
                             where myRow.Field<int>("rowid") == x
                             select myRow;
                    tsearch = iv.CopyToDataTable();
                }
                else
                {
                    do
                    {
                        tsearch.Clear();
                        x += 1;
                        if (dvindex.Rows.Count - 1 < x)
                        {
                            x = 0;
                        }
                        var i = from myRow in dvindex.AsEnumerable()
                                where myRow.Field<int>("rowid") == x
                                select myRow;
                        tsearch = i.CopyToDataTable();
                    } while (tsearch.Rows[0]["qty"].ToString() == "0");
                }
                rowindex = x;
                id = tsearch.Rows[0]["ID"].ToString();
                value = tsearch.Rows[0]["Value"].ToString();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Acts only when the grid has rows and the current row is a data record; otherwise the
        /// form stays open.
        /// </summary>
        private void uiButton1_Click(object sender, EventArgs e)
        {
            if (MultiSelect)
            {
                if (gridEX1.RowCount > 0)
                {
                    if (gridEX1.CurrentRow != null)
                    {
                        if (gridEX1.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                        {
                            // Collects every record row whose first cell is true into a new
                            // two-column table, then publishes it as DT and closes.
                            System.Data.DataTable ad = new System.Data.DataTable();
                            ad.Columns.Add("ID");
                            ad.Columns.Add("Value");
                            for (int i = 0; i < gridEX1.RowCount; i++)
                            {
                                if (gridEX1.GetRow(i).RowType == Janus.Windows.GridEX.RowType.Record)
                                {
                                    if (gridEX1.GetRow(i).Cells[0].Value != null)
                                    {
                                        // bool.Parse throws on cell text that is not "True" or
                                        // "False".
                                        if (bool.Parse(gridEX1.GetRow(i).Cells[0].Value.ToString()))
                                        {
                                            System.Data.DataRow dr = ad.NewRow();
                                            dr[0] = gridEX1.GetRow(i).Cells["ID"].Value.ToString();
                                            dr[1] = gridEX1.GetRow(i).Cells["Value"].Value.ToString();
                                            ad.Rows.Add(dr);
                                        }
                                    }
                                }
                            }
                            dtselect = ad;
                            this.Close();

                        }
                    }
                }
            }
            else
            {
                if (gridEX1.RowCount > 0)
                {
                    if (gridEX1.CurrentRow != null)
                    {
                        if (gridEX1.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                        {
                            // Finds the current grid ID in dvindex to recover its rowid, which
                            // becomes the starting point for SetPreID and SetNextID. If several
                            // rows share an ID, the first match wins.
                            tsearch.Clear();
                            var i = from myRow in dvindex.AsEnumerable()
                                    where myRow.Field<string>("ID") == gridEX1.GetValue("ID").ToString()
                                    select myRow;
                            tsearch = i.CopyToDataTable();

                            rowindex = int.Parse(tsearch.Rows[0]["rowid"].ToString());
                            id = gridEX1.GetValue("ID").ToString();
                            value = gridEX1.GetValue("Value").ToString();
                            this.Close();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Empty text removes all grid filters. Any other text keeps only rows whose ID begins with
        /// the trimmed text. Assigning FilterCondition replaces whatever filter the description box
        /// had set.
        /// </summary>
        private void txtID_TextChanged(object sender, EventArgs e)
        {
            if (txtID.Text == "")
            {
                gridEX1.RemoveFilters();
            }
            else
            {
                
                    string temp = txtID.Text.Trim();
                    // Lets pending window messages run before the filter is built.
                    Application.DoEvents();
                    Janus.Windows.GridEX.GridEXFilterCondition filter = new Janus.Windows.GridEX.GridEXFilterCondition(gridEX1.RootTable.Columns["ID"], Janus.Windows.GridEX.ConditionOperator.BeginsWith, temp);


                    this.gridEX1.RootTable.FilterCondition = filter;
             
            }
        }

        /// <summary>
        /// Empty text or "-1" removes all filters, including the one set by the ID box.
        /// </summary>
        private void editBox2_TextChanged(object sender, EventArgs e)
        {

            if (editBox2.Text == "" || editBox2.Text == "-1")
            {
                gridEX1.RemoveFilters();
            }
            else
            {
               
                    // temp turns the Persian forms of yeh and kaf into the Arabic forms, and temp2
                    // does the reverse. The three BeginsWith conditions joined by OR then match
                    // rows stored with either spelling or exactly as typed.
                    string temp = "";
                    string temp2 = "";
                    temp = editBox2.Text.Trim().Replace("ی", "ي");
                    temp = temp.Replace("ک", "ك");
                    temp2 = editBox2.Text.Trim().Replace("ي", "ی");
                    temp2 = temp2.Replace("ك", "ک");

                    Janus.Windows.GridEX.GridEXFilterCondition filter = new Janus.Windows.GridEX.GridEXFilterCondition(gridEX1.RootTable.Columns["Value"], Janus.Windows.GridEX.ConditionOperator.BeginsWith, temp);
                     filter.AddCondition(Janus.Windows.GridEX.LogicalOperator.Or,new Janus.Windows.GridEX.GridEXFilterCondition(gridEX1.RootTable.Columns["Value"], Janus.Windows.GridEX.ConditionOperator.BeginsWith,temp2));
                     filter.AddCondition(Janus.Windows.GridEX.LogicalOperator.Or, new Janus.Windows.GridEX.GridEXFilterCondition(gridEX1.RootTable.Columns["Value"], Janus.Windows.GridEX.ConditionOperator.BeginsWith, editBox2.Text.Trim()));
                    this.gridEX1.RootTable.FilterCondition = filter;

            }
        }

        private void txtID_KeyPress(object sender, KeyPressEventArgs e)
        {
        }



        private void gridGroup_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {
        }

        /// <summary>
        /// Clicks with no column do nothing. A click on the InProcess link opens
        /// FrmShowInProcessQty modally for the current row's ID.
        /// </summary>
        private void gridEX1_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            if (e.Column == null)
            {

            }
            else
            {
                if (e.Column.DataMember == "InProcess")
                {
                    FrmShowInProcessQty f = new FrmShowInProcessQty();
                    f.GoodCode = gridEX1.GetValue("ID").ToString();
                    f.ShowDialog();
                }
            }

        }

        /// <summary>
        /// Clears the boxes and filters so that a reused instance opens unfiltered. The result
        /// fields set by OK or cancel are left untouched. Clearing the text also fires both
        /// TextChanged handlers.
        /// </summary>
        private void FrmShowDataSelectorWithGroupID_FormClosed(object sender, FormClosedEventArgs e)
        {
            txtID.Text = "";
            editBox2.Text = "";
            gridEX1.RemoveFilters();

        }

        /// <summary>
        /// Runs the query, copies its rows into dvindex with sequential rowids, binds the grid, and
        /// sets column visibility from MultiSelect.
        /// </summary>
        private void FrmShowDataSelectorWithGroupID_Load(object sender, EventArgs e)
        {

            txtID.Text = string.Empty;
            txtID.Focus();
            // Returns one row per good in the goods view whose CatCode is 11. The inner joins drop
            // goods without a group or account description. Stock sums Amount times (-2*RDType+3),
            // which gives +1 for RDType 1 and -1 for RDType 2: amounts of 10 with type 1 and 4
            // with type 2 give 6. S covers inventory code 10 only, and SAll covers category-11
            // inventories whose class is not 100, both in the current financial year up to today.
            // isnull turns missing sums into 0.
            System.Data.DataTable dt = Utility.DataAdapter(@"DECLARE @CurDate VARCHAR(10)=(SELECT    dbo.SDate(GETDATE()));
declare @TDate int = (select dbo.Dton(@CurDate));
declare @fy char(5)=substring(@CurDate,1,4) ;

declare @x int=(@TDate-30);
declare @Pre30Date VARCHAR(10)=(select dbo.ntod(@x))
declare @Pre365DateN VARCHAR(10)=(dbo.Dton(@CurDate) -365)
 


SELECT t1.GoodCode ID,t1.GoodName + ' ' + LTRIM(RTRIM(t1.spec8))  + ' ' + t1.countUnit Value,isnull(s.stock ,0) as Stock,isnull(SAll.Stock ,0) as StockAll,d.DetailAccDesc, dbo.GoodCompInfo.Spec8
       ,isnull(p.InQty,0)InProcess FROM GoodV t1  
                INNER JOIN dbo.GoodGroup t2 ON t1.GId=t2.GId
		left outer join		
 (SELECT   g.goodcode,
	 round(sum((-2 * H.RDType + 3) * G.Amount),0) AS Stock 
FROM dbo.GoodRecDlv G WITH (NOLOCK)
	join GoodRecDlvH  H WITH (NOLOCK)
	on G.idRd =  H.idRD
WHERE H.FinancYear = @fy and h.invcode=10
      AND H.RDDate <= @TDate 
GROUP BY   g.goodcode)   S on s.goodcode=t1.goodcode
left outer join		
(SELECT   GV.goodcode,
	 round(sum((-2 * GV.RDType + 3) * GV.Amount),0) AS Stock 
FROM GoodRecDlvV GV WITH (NOLOCK)
	  Inner Join Inventory I on GV.InvCode =I.InvCode
WHERE GV.FinancYear = @fy 
      AND GV.RDDate <= @TDate  And InvClass <> 100 and catcode= 11
GROUP BY   GV.goodcode)   SAll on SAll.goodcode=t1.goodcode
LEFT OUTER JOIN dbo.GoodCompInfo WITH (NOLOCK) ON t1.GoodCode = dbo.GoodCompInfo.GoodCode 
inner join A_DetailAccIdent d on d.DetailAccCode=t2.Capacity	
left outer join (select h.GoodCode,
	  SUM( d.DistributQty) AS InQty   from 
	  (select distinct BaseNo,BaseYear ,GoodCode from GoodRecDlvV   WITH (NOLOCK)
	   where BaseTypeNo=1702 AND RDDate >= @Pre365DateN    )v 
	  right outer join S_C_GoodDistributionDetails d  WITH (NOLOCK)
	  inner join S_C_GoodDistribution h WITH (NOLOCK) on h.DistributID=d.DistributID
on d.BaseNo=v.BaseNo and d.BaseYear=v.BaseYear  and h.GoodCode=v.GoodCode 
where v.BaseNo is null  and h.distributdate > @Pre30Date  
group by h.GoodCode) p on p.GoodCode=t1.GoodCode 
				 WHERE t1.CatCode=11");
            // Sorting before numbering makes rowid order, and so the Pre/Next walk, follow code
            // order.
            dvprod = new System.Data.DataView(dt);
            dvprod.Sort = "ID";
            dvindex = new System.Data.DataTable();
            // Column 0, Select, is the check box that OK reads through Cells[0] in multi-select
            // mode.
            dvindex.Columns.Add("Select", typeof(bool));
            dvindex.Columns.Add("rowid", typeof(int));
            dvindex.Columns.Add("ID");
            dvindex.Columns.Add("value");
            // qty is a string column. It holds Stock converted to Int64, so the "0" test in
            // SetPreID and SetNextID matches zero stock. Because the query wraps Stock in isnull,
            // the conversion never sees DBNull.
            dvindex.Columns.Add("qty");
            dvindex.Columns.Add("Stock");
            dvindex.Columns.Add("StockAll");
            dvindex.Columns.Add("InProcess");
            dvindex.Columns.Add("Spec8");
            dvindex.Columns.Add("DetailAccDesc");
            // The columns are retyped to long before any row is added, which a DataTable allows
            // only while it is empty.
            dvindex.Columns["Stock"].DataType = typeof(long);
            dvindex.Columns["StockAll"].DataType = typeof(long);
            if (dvprod.Count > 0)
                {
                    for (int i = 0; i < dvprod.Count; i++)
                    {
                        if (dvprod[i] != null)
                        {
                            System.Data.DataRow dr = dvindex.NewRow();
                            dr["rowid"] = i;
                            dr["ID"] = dvprod[i]["ID"];
                            dr["Value"] = dvprod[i]["Value"];
                            dr["Stock"] = dvprod[i]["Stock"];
                            dr["StockAll"] = dvprod[i]["StockAll"];
                            dr["qty"] = Convert.ToInt64(dvprod[i]["Stock"]);
                            dr["InProcess"] = dvprod[i]["InProcess"];
                            dr["Spec8"] = dvprod[i]["Spec8"];
                            dr["DetailAccDesc"] = dvprod[i]["DetailAccDesc"];
                            dvindex.Rows.Add(dr);
                        }
                    }
                }
                gridEX1.DataSource = dvindex;
            // The check-box column shows only in multi-select mode.
            if (MultiSelect)
            {
                gridEX1.RootTable.Columns[0].Visible = true;
            }
            else
            {
                gridEX1.RootTable.Columns[0].Visible = false;
            }


             // Spec8 is forced visible whatever the design-time layout says.
             gridEX1.RootTable.Columns["Spec8"].Visible = true;
        }

        /// <summary>
        /// Disposes the designer's component container before the base form.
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
        /// Designer setup: it loads the grid layout from resources and wires the grid, button, text
        /// box and form events to the handlers above. With ControlBox off, the form closes only
        /// through the two buttons or a double-click.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridEX1_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmShowDataSelectorWithGroupID));
            this.gridEX1 = new Janus.Windows.GridEX.GridEX();
            this.uiGroupBox1 = new Janus.Windows.EditControls.UIGroupBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.uiButton2 = new Janus.Windows.EditControls.UIButton();
            this.uiButton1 = new Janus.Windows.EditControls.UIButton();
            this.editBox2 = new Janus.Windows.GridEX.EditControls.EditBox();
            this.txtID = new Janus.Windows.GridEX.EditControls.EditBox();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.uiGroupBox1)).BeginInit();
            this.uiGroupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // gridEX1
            // 
            this.gridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridEX1.AlternatingColors = true;
            this.gridEX1.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.InactiveBorder;
            this.gridEX1.BlendColor = System.Drawing.SystemColors.HotTrack;
            this.gridEX1.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><RecordNavigator>سطر: | از</RecordNavigator></LocalizableData>";
            gridEX1_DesignTimeLayout.LayoutString = resources.GetString("gridEX1_DesignTimeLayout.LayoutString");
            this.gridEX1.DesignTimeLayout = gridEX1_DesignTimeLayout;
            this.gridEX1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX1.DynamicFiltering = true;
            this.gridEX1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX1.GroupByBoxVisible = false;
            this.gridEX1.Location = new System.Drawing.Point(0, 66);
            this.gridEX1.Name = "gridEX1";
            this.gridEX1.Size = new System.Drawing.Size(967, 473);
            this.gridEX1.TabIndex = 0;
            this.gridEX1.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.gridEX1.RowDoubleClick += new Janus.Windows.GridEX.RowActionEventHandler(this.gridEX1_RowDoubleClick);
            this.gridEX1.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridEX1_LinkClicked);
            // 
            // uiGroupBox1
            // 
            this.uiGroupBox1.Controls.Add(this.label2);
            this.uiGroupBox1.Controls.Add(this.label1);
            this.uiGroupBox1.Controls.Add(this.uiButton2);
            this.uiGroupBox1.Controls.Add(this.uiButton1);
            this.uiGroupBox1.Controls.Add(this.editBox2);
            this.uiGroupBox1.Controls.Add(this.txtID);
            this.uiGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.uiGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.uiGroupBox1.Name = "uiGroupBox1";
            this.uiGroupBox1.Size = new System.Drawing.Size(967, 66);
            this.uiGroupBox1.TabIndex = 1;
            this.uiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(922, 42);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(37, 13);
            this.label2.TabIndex = 5;
            this.label2.Text = "شرح :";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(925, 17);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(25, 13);
            this.label1.TabIndex = 4;
            this.label1.Text = "کد :";
            // 
            // uiButton2
            // 
            this.uiButton2.Image = ZenriRia.Properties.Resources.cancel;
            this.uiButton2.Location = new System.Drawing.Point(31, 37);
            this.uiButton2.Name = "uiButton2";
            this.uiButton2.Size = new System.Drawing.Size(340, 26);
            this.uiButton2.TabIndex = 3;
            this.uiButton2.Text = "انصراف";
            this.uiButton2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010;
            this.uiButton2.Click += new System.EventHandler(this.uiButton2_Click);
            // 
            // uiButton1
            // 
            this.uiButton1.Image = ZenriRia.Properties.Resources.ok;
            this.uiButton1.Location = new System.Drawing.Point(31, 10);
            this.uiButton1.Name = "uiButton1";
            this.uiButton1.Size = new System.Drawing.Size(340, 26);
            this.uiButton1.TabIndex = 2;
            this.uiButton1.Text = "انتخاب";
            this.uiButton1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010;
            this.uiButton1.Click += new System.EventHandler(this.uiButton1_Click);
            // 
            // editBox2
            // 
            this.editBox2.Location = new System.Drawing.Point(614, 39);
            this.editBox2.Name = "editBox2";
            this.editBox2.Size = new System.Drawing.Size(305, 21);
            this.editBox2.TabIndex = 1;
            this.editBox2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.editBox2.TextChanged += new System.EventHandler(this.editBox2_TextChanged);
            // 
            // txtID
            // 
            this.txtID.Location = new System.Drawing.Point(614, 12);
            this.txtID.Name = "txtID";
            this.txtID.Size = new System.Drawing.Size(305, 21);
            this.txtID.TabIndex = 0;
            this.txtID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.txtID.TextChanged += new System.EventHandler(this.txtID_TextChanged);
            this.txtID.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtID_KeyPress);
            // 
            // FrmShowDataSelectorWithGroupID
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.InactiveCaption;
            this.ClientSize = new System.Drawing.Size(967, 539);
            this.ControlBox = false;
            this.Controls.Add(this.gridEX1);
            this.Controls.Add(this.uiGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Name = "FrmShowDataSelectorWithGroupID";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.FrmShowDataSelectorWithGroupID_FormClosed);
            this.Load += new System.EventHandler(this.FrmShowDataSelectorWithGroupID_Load);
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.uiGroupBox1)).EndInit();
            this.uiGroupBox1.ResumeLayout(false);
            this.uiGroupBox1.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
