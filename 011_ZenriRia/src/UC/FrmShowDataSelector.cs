/*
 * Lets the user pick one or several code and description pairs from a grid. The grid is filled at
 * Load by a SQL query chosen from TName and optionally narrowed by StrWhere. Two text boxes filter
 * the grid: one by ID substring, the other by Value substring, allowing for both Persian and
 * Arabic letter forms. The select button or a row double-click copies the chosen row, or every
 * ticked row in MultiSelect mode, into ID, Value and DT and closes the form; cancel sets ID to
 * "-1". A table of grid positions built at Load lets SetNextID and SetPreID later move a single
 * selection to the neighbouring row.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using JMPUB;
using Janus.Windows.GridEX;

namespace ZenriRia.UC
{
    public partial class FrmShowDataSelector : Form
    {
        #region Definition

        /// <summary>
        /// Description of the chosen row, or the comma-joined descriptions of all ticked rows in
        /// MultiSelect mode; exposed through Value.
        /// </summary>
        private string value;
        private string valuepre;
        private string valuenext;
        /// <summary>
        /// Rows ticked in the last successful multi-select; it stays null in single mode.
        /// </summary>
        private DataTable dtselect;
        string secondid;
        /// <summary>
        /// Grid data source: the query result with a Select check column prepended, sorted by ID.
        /// </summary>
        DataView dvprod;
        /// <summary>
        /// Table of every record row's grid position (rowid) with its id and value, rebuilt on each
        /// Load; SetNextID and SetPreID move by rowid through it.
        /// </summary>
        DataTable dvindex;

        /// <summary>
        /// Grid position of the current single selection. It stays -1 until the select button picks
        /// a row, and while it is -1 SetNextID and SetPreID return false.
        /// </summary>
        int rowindex = -1;
        /// <summary>
        /// Chosen ID; "-1" means nothing was picked or the user cancelled, and the cancel button
        /// sets it back to this.
        /// </summary>
        string id = "-1";
        string idpre = "-1";
        string idnext = "-1";
        /// <summary>
        /// SQL fragment appended verbatim to several queries, so it must be empty or start with its
        /// own connector, such as " and ...".
        /// </summary>
        private string strwhere = "";
        /// <summary>
        /// Scratch table holding the dvindex row found by the last lookup.
        /// </summary>
        DataTable tsearch = new DataTable();
        #endregion

        #region Constructor
        public FrmShowDataSelector()
        {
            InitializeComponent();

            // Load is wired here rather than in the designer and runs the query, so TName,
            // MultiSelect and StrWhere must be set before the form is shown.
            this.Load += new EventHandler(FrmShowDataSelector_Load);
        }
        #endregion

        #region Properties

        /// <summary>
        /// Null until a multi-select succeeds; it then has text columns ID and Value, with one row
        /// per ticked record.
        /// </summary>
        public DataTable DT
        {
            get { return dtselect; }
        }
        public string ID
        {
            get { return id; }
        }

        public string IDNext
        {
            get { return idnext; }
        }

        public string IDPre
        {
            get { return idpre; }
        }

        /// <summary>
        /// Controls whether the Select check column is shown, and whether the select button gathers
        /// ticked rows or takes only the current row.
        /// </summary>
        public bool MultiSelect
        {
            get;
            set;
        }

        public string SecondID
        {
            get { return secondid; }
        }

        public string StrWhere
        {
            get { return strwhere; }
            set { strwhere = value; }
        }
        /// <summary>
        /// Chooses which case of the switch in Load supplies the grid's rows.
        /// </summary>
        public UCSelector.TableMainName TName
        {
            get;
            set;
        }


        public string Value
        {
            get { return value; }
        }

        public string ValueNext
        {
            get { return valuenext; }
        }

        public string ValuePre
        {
            get { return valuepre; }
        }
        #endregion

        #region Events
        /// <summary>
        /// Builds three Contains conditions on Value joined by OR: the text with Persian yeh and
        /// kaf turned into Arabic forms, the text with Arabic forms turned into Persian ones, and
        /// the plain trimmed text. A search therefore finds a word whichever of the two spellings
        /// is stored.
        /// </summary>
        private void editBox2_TextChanged(object sender, EventArgs e)
        {
            // Empty text or "-1" clears every grid filter, including one set from txtID.
            if (editBox2.Text != "" && editBox2.Text != "-1")
            {
                string st = "";
                string st1 = "";
                st = editBox2.Text.Trim().Replace("ی", "ي");
                st = st.Replace("ک", "ك");
                st1 = editBox2.Text.Trim().Replace("ي", "ی");
                st1 = st1.Replace("ك", "ک");

                GridEXFilterCondition fi = new GridEXFilterCondition(gridEX1.RootTable.Columns["Value"], ConditionOperator.Contains, st);
                fi.AddCondition(LogicalOperator.Or, new GridEXFilterCondition(gridEX1.RootTable.Columns["Value"], ConditionOperator.Contains, st1));
                fi.AddCondition(LogicalOperator.Or, new GridEXFilterCondition(gridEX1.RootTable.Columns["Value"], ConditionOperator.Contains, editBox2.Text.Trim()));

                // Assigning FilterCondition replaces any ID filter from txtID, so the two boxes do
                // not combine.
                gridEX1.RootTable.FilterCondition = fi;
            }
            else
            {
                gridEX1.RemoveFilters();
            }
        }
        private void FrmShowDataSelector_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Clears filters on close so the grid is not left filtered if the same form instance
            // is shown again.
            gridEX1.RemoveFilters();
        }
        private void FrmShowDataSelector_Load(object sender, EventArgs e)
        {
            txtID.Text = string.Empty;
            // Only multi mode clears the previous result at load; in single mode an earlier ID and
            // Value remain until a new pick.
            if (MultiSelect)
            {
                id = "-1";
                value = "";
            }

            txtID.Focus();
            DataTable tmp = new DataTable();

            switch (TName)
            {
                #region Distribution

                case UCSelector.TableMainName.Distribution:
                    // Inventories of classes 1 to 4 whose code the current user's type may use in
                    // the current system. When the developer flag is true, the subquery instead
                    // allows any code in the allowance join. strwhere is appended to the outer
                    // query.
                    tmp = Utility.DataAdapter("SELECT cast (InvCode as char(5)) ID,InvName Value FROM dbo.Inventory WHERE invClass in (1,2,3,4) and invcode in (SELECT distinct I_UserTypeInvAllow.InvCode\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\nWHERE ((Z_UserSys.UserCode = " + Pub1.MyUserCode + ")  AND (I_UserTypeInvAllow.AllowFlag = 1)  and (I_UserTypeInvAllow.SysCode=" + Pub1.SystemID + ")) or   ('True'='" + Pub1.objConnect.DeveloperFlag.ToString() + "')) " + strwhere);
                    break;
                #endregion
                #region Supplier

                case UCSelector.TableMainName.Supplier:
                    // Detail accounts whose class type is 11, plus one fixed row with ID '0';
                    // strwhere is not used here.
                    tmp = Utility.DataAdapter("SELECT cast (t2.DetailAccCode as char(10)) ID,t2.DetailAccDesc Value\r\nFROM  dbo.A_DetailAccIdent t2  Left Outer join  dbo.A_DetailClass t3 ON t2.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType=11 Union All Select '0' As ID ,'نامشخص' As Value");

                    break;
                #endregion
                #region Kala
                case UCSelector.TableMainName.Product:
                    // A strwhere containing "Capacity=0" is dropped entirely and the product query
                    // runs unfiltered; any other strwhere is appended as it is.
                    if (!strwhere.Contains("Capacity=0"))
                        tmp = Utility.DataAdapter("SELECT t1.GoodCode ID,t1.GoodName Value FROM GoodV t1  Left Outer join  dbo.GoodGroup t2 ON t1.GId=t2.GId WHERE t1.CatCode=11 And BatchFlag=1" + strwhere);
                    else
                        tmp = Utility.DataAdapter("SELECT t1.GoodCode ID,t1.GoodName Value FROM GoodV t1  Left Outer join  dbo.GoodGroup t2 ON t1.GId=t2.GId WHERE t1.CatCode=11 And BatchFlag=1");



                    break;
                #endregion
                #region Customer

                case UCSelector.TableMainName.Customer:
                    // Detail accounts of class type 2 or 3 whose class the user's type is allowed.
                    // The developer flag removes the user match, but AllowFlag = 1 still applies.
                    // The description gets the class name in parentheses, and strwhere is not
                    // used.
                    tmp = Utility.DataAdapter("SELECT  distinct  cast (A_DetailAccIdent.DetailAccCode as char(10)) ID, A_DetailAccIdent.DetailAccDesc+ ' (' +t3.ClassDesc +') ' Value\r\n" +
"FROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode INNER JOIN\r\n                         A_DetailAccIdent ON I_UserTypeDetailClassAllow.ClassCode = A_DetailAccIdent.DetailClass\r\n\t\t\t\t\t\t INNER JOIN dbo.A_DetailClass t3 ON A_DetailAccIdent.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType in (2,3)  \r\n" +
"and     ( (Z_UserSys.UserCode = " + Pub1.MyUserCode + ") or ('True'='" + Pub1.objConnect.DeveloperFlag.ToString() + "'))  AND (I_UserTypeDetailClassAllow.AllowFlag = 1)");

                    break;
                #endregion
                #region visitor

                case UCSelector.TableMainName.Visitor:
                    // Non-developers get group-153 accounts that CompanyPersonIdent links to
                    // companies of class type 2 allowed for the connection's system and user type.
                    // Developers get every class-type-3 account in group 153.
                    if (!Pub1.objConnect.DeveloperFlag)
                    {
                        tmp = Utility.DataAdapter(@"SELECT DISTINCT   cast (VD.DetailAccCode as char(10)) ID,VD.DetailAccDesc Value
                                                     FROM 
                                                         dbo.CompanyPersonIdent CP 
                                                         INNER JOIN dbo.A_DetailAccIdent VD ON ActArea = VD.DetailAccCode
                                                         INNER JOIN dbo.A_DetailAccIdent CD ON CP.CompanyCode = CD.DetailAccCode
                                                         INNER JOIN dbo.I_UserTypeDetailClassAllow CDA ON CD.DetailClass =CDA.ClassCode
                                                         INNER JOIN dbo.A_DetailClass CDC ON CDA.ClassCode = CDC.ClassCode
                                                    WHERE 
                                                    VD.groupId = 153
                                                    AND AllowFlag = 1
                                                    AND SysCode = " + Pub1.objConnect.SystemCode + @" AND UserTypeCode = " + Pub1.objConnect.UserTypeCode + @" AND ClassType = 2 ");
                    }
                    else
                    {
                        tmp = Utility.DataAdapter("SELECT cast (t2.DetailAccCode as char(10)) ID,t2.DetailAccDesc Value FROM dbo.A_DetailAccIdent t2 \r\nINNER JOIN dbo.A_DetailClass t3 ON t2.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType=3  and groupId=153");
                    }
                    break;
                #endregion
                #region Customer in fact
                case UCSelector.TableMainName.CustomerInInvcode:
                    // Accounts that appear as DetailCode1 in Fact rows matching strwhere, so
                    // strwhere filters Fact rather than the accounts.
                    tmp = Utility.DataAdapter("SELECT cast (DetailAccCode as char(10)) ID,DetailAccDesc Value FROM dbo.A_DetailAccIdent DT WHERE DetailAccCode IN (SELECT DetailCode1 FROM dbo.Fact F WHERE  1=1  " + strwhere + ")");

                    break;
                #endregion
                #region Province
                case UCSelector.TableMainName.Province:
                    // "where 1=1" lets strwhere be appended when it starts with "and".
                    tmp = Utility.DataAdapter("select cast (ProvinceID as char(10)) ID,ProvinceName Value from S_Provinces where 1=1  " + strwhere);
                    break;
                #endregion
                #region City
                case UCSelector.TableMainName.City:
                    tmp = Utility.DataAdapter("select cast (CityID as char(10)) ID,CityName Value from S_Cities where 1=1  " + strwhere);

                    break;
                #endregion

                #region CustomerForSale

                case UCSelector.TableMainName.CustomerForSale:
                    // Same selection and description format as the Customer case.
                    tmp = Utility.DataAdapter("SELECT  distinct  cast (A_DetailAccIdent.DetailAccCode as char(10)) ID, A_DetailAccIdent.DetailAccDesc+ ' (' +t3.ClassDesc +') ' Value\r\n" +
"FROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode INNER JOIN\r\n                         A_DetailAccIdent ON I_UserTypeDetailClassAllow.ClassCode = A_DetailAccIdent.DetailClass\r\n\t\t\t\t\t\t INNER JOIN dbo.A_DetailClass t3 ON A_DetailAccIdent.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType in (2,3) \r\n" +
"and      ( (Z_UserSys.UserCode = " + Pub1.MyUserCode + ") or ('True'='" + Pub1.objConnect.DeveloperFlag.ToString() + "')) AND (I_UserTypeDetailClassAllow.AllowFlag = 1)");
                    break;
                #endregion
                #region CustomerGroup

                case UCSelector.TableMainName.CustomerGroup:
                    // IDs are row numbers over the distinct non-empty emails in email order, so an
                    // ID is a position rather than a stored key and shifts when emails are added.
                    // For example, emails "b" and "a" give a=1 and b=2.
                    tmp = Utility.DataAdapter(@"select cast (ROW_NUMBER() over (order by email) as char(10)) ID,email Value from (
select email from CompanyPersonIdent  group by email) aa where isnull(email,'')<>''");
                    break;
                #endregion
            }
            // The Select column at ordinal 0 is the tick box; the double-click handler and the
            // select button address it by index 0.
            tmp.Columns.Add("Select", typeof(bool)).SetOrdinal(0);
            dvprod = new DataView(tmp);
            // Cases that cast the code to char give a text ID, so the sort is textual and "10"
            // comes before "9".
            dvprod.Sort = "ID";
            gridEX1.DataSource = dvprod;
            if (!MultiSelect)
            {
                gridEX1.RootTable.Columns[0].Visible = false;
            }
            else
            {
                gridEX1.RootTable.Columns[0].Visible = true;
            }


            dvindex = new DataTable();
            dvindex.Columns.Add("rowid", typeof(System.Int32));
            dvindex.Columns.Add("id");
            dvindex.Columns.Add("value");
            // Records each record row's grid position in the ID sort, so neighbouring rowids are
            // neighbours in that order.
            if (gridEX1.RowCount > 0)
            {
                AutoCompleteStringCollection ss = new AutoCompleteStringCollection();
                AutoCompleteStringCollection ss1 = new AutoCompleteStringCollection();
                for (int i = 0; i < gridEX1.RowCount; i++)
                {
                    if (gridEX1.GetRow(i) != null)
                    {
                        if (gridEX1.GetRow(i).RowType == RowType.Record)
                        {
                            DataRow dr = dvindex.NewRow();
                            dr[0] = gridEX1.GetRow(i).RowIndex;
                            dr[1] = gridEX1.GetRow(i).Cells["ID"].Value.ToString();
                            dr[2] = gridEX1.GetRow(i).Cells["Value"].Value.ToString();
                            dvindex.Rows.Add(dr);
                            ss1.Add(gridEX1.GetRow(i).Cells["value"].Value.ToString());
                        }
                    }
                }

                editBox2.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
                editBox2.AutoCompleteSource = AutoCompleteSource.CustomSource;
                // The description box suggests every loaded description; the ID box gets no
                // suggestion list here.
                editBox2.AutoCompleteCustomSource = ss1;



            }

        }
        #region grid events

        /// <summary>
        /// Ticks the current row and then runs the select handler. In multi mode the double-clicked
        /// row joins the ticked ones and the form closes; in single mode the tick has no effect and
        /// the current row is taken.
        /// </summary>
        private void gridEX1_RowDoubleClick(object sender, RowActionEventArgs e)
        {
            gridEX1.SetValue(0, true);
            uiButton1_Click(null, null);
        }
        #endregion
        /// <summary>
        /// Moves the single selection one grid position down using dvindex. It returns false before
        /// any pick or past the last row, leaving ID and Value unchanged. For example, after rowid
        /// 4 was picked, a call loads rowid 5's id and value.
        /// </summary>
        public bool SetNextID()
        {
            var index = rowindex + 1;
            if (rowindex > -1)
            {
                tsearch.Clear();

                var query =
                    from myRow in dvindex.AsEnumerable()
                    where myRow.Field<int>("rowid") == index
                    select myRow;
                if (!query.Any())
                    return false;
                tsearch = query.CopyToDataTable();

                rowindex = index;
                // "ID" and "Value" find dvindex's "id" and "value" columns because DataTable
                // column lookup falls back to a case-insensitive match.
                id = tsearch.Rows[0]["ID"].ToString();
                value = tsearch.Rows[0]["Value"].ToString();
                return true;
            }
            return false;

        }

        /// <summary>
        /// Mirror of SetNextID moving up. From rowid 0 the index becomes -1 and no row matches, so
        /// CopyToDataTable throws and the catch returns false with rowindex unchanged.
        /// </summary>
        public bool SetPreID()
        {
            var index = rowindex - 1;
            if (rowindex > -1)
            {
                try
                {
                    tsearch.Clear();

                    var query =
                        from myRow in dvindex.AsEnumerable()
                        where myRow.Field<int>("rowid") == index
                        select myRow;
                    tsearch = query.CopyToDataTable();

                    rowindex = index;
                    id = tsearch.Rows[0]["ID"].ToString();
                    value = tsearch.Rows[0]["Value"].ToString();
                    return true;
                }

                catch
                {
                    return false;
                }
            }
            return false;
        }
        private void txtID_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        /// <summary>
        /// Keeps rows whose ID contains the typed text anywhere, so typing "1" keeps "10" and "21".
        /// The new condition replaces any Value filter from editBox2.
        /// </summary>
        private void txtID_TextChanged(object sender, EventArgs e)
        {
            if (txtID.Text != "")
            {
                string st = txtID.Text.Trim();
                gridEX1.DynamicFiltering = true;
                Application.DoEvents();
                GridEXFilterCondition fi = new GridEXFilterCondition(gridEX1.RootTable.Columns["ID"], ConditionOperator.Contains, st);
                gridEX1.RootTable.FilterCondition = fi;
            }
            else
            {

                gridEX1.RemoveFilters();
            }
        }
        /// <summary>
        /// Multi mode returns every ticked row; single mode returns the current row and records its
        /// position for SetNextID and SetPreID.
        /// </summary>
        private void uiButton1_Click(object sender, EventArgs e)  //انتخاب
        {
            if (MultiSelect)
            {
                string ss1 = "";
                string sss = "";
                // Multi mode also requires the current row to be a record, even though it reads
                // the ticks from every row.
                if (gridEX1.RowCount > 0)
                {
                    if (gridEX1.CurrentRow != null)
                    {
                        if (gridEX1.CurrentRow.RowType == RowType.Record)
                        {

                            DataTable dtt = new DataTable();
                            dtt.Columns.Add("ID");
                            dtt.Columns.Add("Value");
                            for (int i = 0; i < gridEX1.RowCount; i++)
                            {
                                if (gridEX1.GetRow(i).RowType == RowType.Record)
                                {

                                    if (gridEX1.GetRow(i).Cells[0].Value != null)
                                    {
                                        if (bool.Parse(gridEX1.GetRow(i).Cells[0].Value.ToString()) == true)
                                        {
                                            DataRow drtt = dtt.NewRow();
                                            drtt[0] = gridEX1.GetRow(i).Cells["ID"].Value.ToString();
                                            drtt[1] = gridEX1.GetRow(i).Cells["Value"].Value.ToString();
                                            dtt.Rows.Add(drtt);
                                            ss1 += gridEX1.GetRow(i).Cells["ID"].Value.ToString() + ",";
                                            sss += gridEX1.GetRow(i).Cells["Value"].Value.ToString() + ",";
                                        }
                                    }
                                }
                            }
                            // With nothing ticked the form stays open and the earlier results are
                            // kept.
                            if (ss1.Length == 0)
                                return;
                            dtselect = dtt;
                            // Drops the trailing comma, so ticking IDs 12 and 15 gives "12,15",
                            // with Value built the same way.
                            id = ss1.Remove(ss1.Length - 1, 1);
                            value = sss.Remove(sss.Length - 1, 1);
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
                        if (gridEX1.CurrentRow.RowType == RowType.Record)
                        {
                            tsearch.Clear();
                            // Finds the picked row in dvindex by ID to learn its grid position;
                            // the "ID" name matches the "id" column case-insensitively.
                            var query =
                                from myRow in dvindex.AsEnumerable()
                                where myRow.Field<string>("ID") == gridEX1.GetValue("ID").ToString()
                                select myRow;
                            tsearch = query.CopyToDataTable();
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
        /// Only ID is reset; Value keeps what it held, so callers should test ID for "-1" to detect
        /// a cancel.
        /// </summary>
        private void uiButton2_Click(object sender, EventArgs e)  //انصراف
        {
            id = "-1";
            Close();
        }
        #endregion

    }
}
