/*
 * Lets a user build a trial basket of goods and see which sales promotion prizes the database
 * awards for it, without saving an order. Goods from one category are listed in gridProd and
 * narrowed by code or name. Double-clicking a good asks for quantity and price, adds it to the
 * basket and calls the S_Get_SalesPromotion procedure. Prizes of type 1 are taken as given, and
 * the others are offered for the user to pick. Deleting a basket line repeats the call and keeps
 * only prizes that were shown before and are still returned. The shared tables dtprod, dtprodpro,
 * dtprize and dd hold the state, so Load must run before any other handler.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using Telerik.WinControls.UI;
using ZenriRia.DistributionSystem.Financial;
namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmPromotionTest : Form
    {
        /// <summary>
        /// Basket as shown in gridBasket, one row per good with quantity, unit price, line total
        /// and the fixed link text of the Delete column; duplicates are refused on add.
        /// </summary>
        DataTable dtprod;
        DataTable dtprodpro;
        DataTable dtprize;
        /// <summary>
        /// Prize rows bound to gridEX1; its columns are untyped, so they hold strings or whatever
        /// values the join copies in.
        /// </summary>
        DataTable dd;
        /// <summary>
        /// Filtered view over the goods list; the two search boxes replace its RowFilter rather
        /// than combining with it.
        /// </summary>
        DataView dvprod;
        private RadGroupBox radGroupBox1;
        private RadButton radButton7;
        private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        private RadPageViewPage radPageViewPage2;
        private GridEX gridEX1;
        private RadPageView radPageView1;
        private RadGroupBox radGroupBox2;
        private GridEX gridProd;
        private RadPanel radPanel1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label5;
        private RadTextBox radTextBox2;
        private RadTextBox radTextBox1;
        private System.Windows.Forms.ComboBox cmbPro;
        private System.Windows.Forms.RadioButton radioButton2;
        private System.Windows.Forms.RadioButton rdbActive;
        private RadPageViewPage radPageViewPage1;
        private GridEX gridBasket;
        private RadButton radButton1;
        private System.Windows.Forms.CheckBox checkBox1;
        private System.ComponentModel.IContainer components = null;
        public FrmPromotionTest()
        {
            InitializeComponent();
            // Every table the other handlers touch is created in this Load handler, so none of
            // them can run safely before the form has loaded.
            Load += FrmOrderEntry_Load;
        }





        /// <summary>
        /// Order key that LoadGrid puts into both of its queries by string concatenation.
        /// </summary>
        public int orderid { get; set; }

        public int RDBaseNo { get; set; }

        public string OrderDate { get; set; }

        public int BaseDate { get; set; }

        public int showtype { get; set; }
        /// <summary>
        /// Builds the empty working tables, binds the goods list, and fills the promotion combo,
        /// which starts with no selection and is disabled.
        /// </summary>
        private void FrmOrderEntry_Load(object sender, EventArgs e)
        {
            // Only goods with CatCode 11 can be added to the basket.
            DataTable dtwe = Utility.DataAdapter("SELECT GoodCode,GoodName FROM dbo.Good WHERE CatCode=11");
            dvprod = new DataView(dtwe);
            gridProd.DataSource = dvprod;
            dtprod = new DataTable();
            dtprod.Columns.Add("GoodCode", typeof(string));
            dtprod.Columns.Add("GoodName", typeof(string));
            dtprod.Columns.Add("ProdQty", typeof(decimal));
            dtprod.Columns.Add("ProdPrice", typeof(decimal));
            dtprod.Columns.Add("SumPrice", typeof(decimal));
            dtprod.Columns.Add("Delete", typeof(string));

            dtprodpro = new DataTable();
            dtprodpro.Columns.Add("ProductID", typeof(string));
            dtprodpro.Columns.Add("ProdQty", typeof(decimal));
            dtprodpro.Columns.Add("ProdPrice", typeof(decimal));

            dtprize = new DataTable();
            dtprize.Columns.Add("PrizeDetailID", typeof(int));
            dd = new DataTable();
            dd.Columns.Add("GoodCode");
            dd.Columns.Add("GoodName");
            dd.Columns.Add("ProQty");
            dd.Columns.Add("ProAmount");
            dd.Columns.Add("ProPayment");
            dd.Columns.Add("PrizeDetailID");
            // Each combo item's text joins the promotion id (cast to five characters), its start
            // and end dates, and its name, separated by dashes; PromotionID is the value.
            string cmbqurey = "select cast(PromotionID as char(5))+ '--'+' از '+StartDate+' تا '+EndDate +'--'+ PromotionName DisplayMember\r\n,PromotionID  from S_PromotionHeader";
            DataTable dtcmb = Utility.DataAdapter(cmbqurey);
            cmbPro.DataSource = dtcmb;
            cmbPro.DisplayMember = "DisplayMember";
            cmbPro.ValueMember = "PromotionID";
            // Binding a DataSource selects the first item, so it is reset here to leave no
            // promotion chosen; with no selection, @PromotionTestID is sent as DBNull.
            cmbPro.SelectedIndex = -1;
            // The combo can only be used after checkBox1 is ticked.
            cmbPro.Enabled = false;


        }
        /// <summary>
        /// Loads an existing order's lines and saved promotion rows for orderid into the basket and
        /// prize tables, then fills dtprize from the prize grid. It adds to dtprod and dd without
        /// clearing them, so calling it twice would duplicate rows.
        /// </summary>
        private void LoadGrid()
        {
            var qurey = @"SELECT t1.GoodCode,g.GoodName,t1.Amount,t1.Fee,t1.Amount*t1.Fee sumprice
 FROM dbo.GoodRDBase t1 INNER JOIN  dbo.GRDBHeader t2 ON t2.TypeNo = t1.TypeNo AND t2.FinancYear = t1.FinancYear AND t2.RDBaseNo = t1.RDBaseNo
 INNER JOIN dbo.Good g ON g.GoodCode=t1.GoodCode
 WHERE t2.idGRDB=" + orderid + "";

            DataTable dt1 = Utility.DataAdapter(qurey ?? "");
            if (dt1.Rows.Count > 0)
            {
                for (int i = 0; i < dt1.Rows.Count; i++)
                {
                    DataRow dr = dtprod.NewRow();
                    dr["GoodCode"] = dt1.Rows[i]["GoodCode"].ToString();
                    dr["GoodName"] = dt1.Rows[i]["GoodName"].ToString();
                    // Amount comes in as text, and the typed decimal column converts it; an amount
                    // that cannot be parsed throws here.
                    dr["ProdQty"] = dt1.Rows[i]["Amount"].ToString();
                    dr["ProdPrice"] = decimal.Parse(dt1.Rows[i]["Fee"].ToString());
                    dr["SumPrice"] = decimal.Parse(dt1.Rows[i]["sumprice"].ToString());
                    dr["Delete"] = "حذف";
                    dtprod.Rows.Add(dr);
                }
            }

            // The left join on Good keeps promotion rows that have no matching good, such as
            // payment or discount prizes, and leaves their code and name empty.
            DataTable dt = Utility.DataAdapter("SELECT  RegID, OrderID, g.GoodCode,g.GoodName, ProAmount, \r\nProQty, ProPayment, PromotionID, ConditionID, LevelID, PrizeType, PrizeDetailID\r\nFROM            S_SalesPromotion t1 left outer join dbo.Good g ON g.GoodCode=t1.GoodCode WHERE OrderID=" + orderid + "");
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i < dt.Rows.Count; i++)
                {

                    DataRow dr = dd.NewRow();

                    dr["GoodCode"] = dt.Rows[i]["GoodCode"].ToString();
                    dr["GoodName"] = dt.Rows[i]["GoodName"].ToString();
                    dr["ProQty"] = dt.Rows[i]["ProQty"].ToString();
                    dr["ProAmount"] = dt.Rows[i]["ProAmount"].ToString();
                    dr["ProPayment"] = dt.Rows[i]["ProPayment"].ToString();
                    dr["PrizeDetailID"] = dt.Rows[i]["PrizeDetailID"].ToString();

                    dd.Rows.Add(dr);
                }

            }
            // dtprize is filled from the grid, not from dt, so it matches exactly what the user
            // sees.
            gridEX1.DataSource = dd;
            if (dd.Rows.Count > 0)
            {
                dtprize.Clear();
                // Only Record rows with a non-null first cell are taken, which skips group, total
                // and new-item rows that the grid may add.
                for (int i = 0; i < gridEX1.RowCount; i++)
                {
                    if (gridEX1.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridEX1.GetRow(i).Cells[0].Value != null)
                        {
                            DataRow dr = dtprize.NewRow();
                            dr["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                            dtprize.Rows.Add(dr);
                        }
                    }

                }

            }
        }
        private void gridProd_DoubleClick(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Appends the rows of all given tables into one new table shaped by the first table's
        /// column names. The columns are added without types, so values are stored as strings.
        /// Every table must have those columns, and an empty array throws.
        /// </summary>
        private static DataTable DtTbl(DataTable[] dtToJoin)
        {
            var joinedDataTable = new DataTable();
            foreach (DataColumn dc in dtToJoin[0].Columns)
                joinedDataTable.Columns.Add(dc.ColumnName);

            foreach (var table in dtToJoin)
            {
                foreach (DataRow row in table.Rows)
                {
                    var newRow = joinedDataTable.NewRow();
                    foreach (DataColumn dc in dtToJoin[0].Columns)
                        newRow[dc.ColumnName] = row[dc.ColumnName];
                    joinedDataTable.Rows.Add(newRow);
                }
            }
            return joinedDataTable;
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            this.Close();
        }


        private void btnOk_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Handles the Delete link in the basket. It removes the good, rebuilds the order lines
        /// from the grid, asks the procedure again, and shows only the prizes that are both still
        /// earned and already displayed.
        /// </summary>
        private void gridBasket_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column == null)
            {
                return;
            }
            // Link clicks on any other column are ignored.
            if (e.Column.DataMember == "Delete")
            {
                var message = System.Windows.Forms.MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                if (message == System.Windows.Forms.DialogResult.No)
                {
                    return;
                }
                // The good is taken from the current grid row, which is the row whose link was
                // clicked.
                string code = gridBasket.GetValue("GoodCode").ToString();
                DataRow[] dr = dtprod.Select("GoodCode='" + code + "'");
                // These rows were added without AcceptChanges, so Delete removes them from the
                // table outright rather than marking them deleted; Rows.Count and the rebuilt
                // order lines then see only the remaining goods.
                foreach (DataRow rw in dr)
                    rw.Delete();
                // Setting the source to null first forces the grid to rebind, so the removed row
                // is no longer in gridBasket.RowCount when the loop below reads it.
                gridBasket.DataSource = null;
                gridBasket.DataSource = dtprod;


                // dtprodpro is rebuilt from the visible grid rows, not patched, so it holds
                // exactly what remains in the basket; an empty basket sends an empty @tblorder.
                dtprodpro.Clear();

                if (dtprod.Rows.Count > 0)
                {
                    for (int i = 0; i < gridBasket.RowCount; i++)
                    {
                        if (gridBasket.GetRow(i).RowType == RowType.Record)
                        {
                            if (gridBasket.GetRow(i).Cells[0].Value != null)
                            {
                                DataRow dr1 = dtprodpro.NewRow();
                                dr1["ProductID"] = gridBasket.GetRow(i).Cells["GoodCode"].Value.ToString();
                                dr1["ProdQty"] = gridBasket.GetRow(i).Cells["ProdQty"].Value.ToString();
                                dr1["ProdPrice"] = gridBasket.GetRow(i).Cells["ProdPrice"].Value.ToString();

                                dtprodpro.Rows.Add(dr1);
                            }
                        }
                    }
                }

                // dtprize still holds the prizes on display (refilled from gridEX1 after each add
                // or delete), so the join below keeps those the smaller basket still earns.
                SqlParameter[] parameters = new SqlParameter[7];
                for (int l = 0; l < parameters.Length; l++)
                {
                    parameters[l] = new SqlParameter();
                }

                // Structured parameters need TypeName to match the user-defined table types, and
                // the DataTable column order must match the type's columns.
                parameters[0].Value = dtprodpro;
                parameters[0].ParameterName = "@tblorder";
                parameters[0].SqlDbType = System.Data.SqlDbType.Structured;
                parameters[0].TypeName = "dbo.OrderTable";

                // The order date is the current date as a string from Utility.
                parameters[1].Value = Utility.GetDateNow();
                parameters[1].ParameterName = "@orderdate";
                parameters[1].SqlDbType = System.Data.SqlDbType.NVarChar;

                parameters[2].Value = dtprize;
                parameters[2].ParameterName = "@dtPrize";
                parameters[2].SqlDbType = System.Data.SqlDbType.Structured;
                parameters[2].TypeName = "dbo.PrizeDetailID";

                // Invoice code and customer are fixed at 1 for this test, so any customer-specific
                // promotion rules are worked out for that customer.
                parameters[3].Value = 1;
                parameters[3].ParameterName = "@InvCode";
                parameters[3].SqlDbType = System.Data.SqlDbType.Int;

                parameters[4].Value = 1;
                parameters[4].ParameterName = "@CustomerID";
                parameters[4].SqlDbType = System.Data.SqlDbType.Int;

                // Sends 1 when the active radio button is checked and 0 otherwise, so the
                // procedure can choose which set of promotions to test.
                parameters[5].Value = rdbActive.Checked ? 1 : 0;
                parameters[5].ParameterName = "@PromotionStatus";
                parameters[5].SqlDbType = System.Data.SqlDbType.Int;
                // With checkBox1 clear no promotion is selected, and DBNull lets the procedure
                // consider all promotions; otherwise the selected id is sent as text and converted
                // to Int.
                if (cmbPro.SelectedIndex < 0)
                {
                    parameters[6].Value = DBNull.Value;

                }
                else
                {
                    parameters[6].Value = cmbPro.SelectedValue.ToString();

                }
                parameters[6].ParameterName = "@PromotionTestID";
                parameters[6].SqlDbType = System.Data.SqlDbType.Int;
                // Only the first result set is read; it must contain PrizeDetailID as an int, or
                // the cast in the join below throws.
                DataTable gettable = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure, "S_Get_SalesPromotion", parameters).Tables[0];

                // Inner join on PrizeDetailID: for example, if prizes 5 and 9 were shown and the
                // smaller basket now earns 5 and 7, only 5 is kept. A new prize is never added on
                // delete.
                var joinedData = from table1 in gettable.AsEnumerable()
                                 join table2 in dtprize.AsEnumerable() on
                                     (int)table1["PrizeDetailID"] equals (int)table2["PrizeDetailID"]
                                 select new
                                 {
                                     Column1 = table1["GoodCode"],
                                     Column2 = table1["GoodName"],
                                     Column3 = table1["ProAmount"],
                                     Column4 = table1["ProQty"],
                                     Column5 = table1["ProPayment"],
                                     Column6 = table1["PrizeDetailID"]
                                 };

                // Rows.Clear keeps dd's columns and its grid binding; only the contents are
                // replaced.
                dd.Rows.Clear();
                foreach (var l in joinedData)
                {
                    DataRow dd1 = dd.NewRow();
                    dd1["GoodCode"] = l.Column1;
                    dd1["GoodName"] = l.Column2;
                    dd1["ProQty"] = l.Column4;
                    dd1["ProAmount"] = l.Column3;
                    dd1["ProPayment"] = l.Column5;
                    dd1["PrizeDetailID"] = l.Column6;
                    dd.Rows.Add(dd1);
                }
                // Emptied before rebinding, so if no prize survives the join, dtprize stays empty
                // for the next call.
                dtprize.Rows.Clear();
                gridEX1.DataSource = null;
                gridEX1.DataSource = dd;
                // dtprize is refilled from the grid, which keeps it equal to the prizes the user
                // now sees.
                if (dd.Rows.Count > 0)
                {
                    dtprize.Clear();
                    for (int i = 0; i < gridEX1.RowCount; i++)
                    {
                        if (gridEX1.GetRow(i).RowType == RowType.Record)
                        {
                            if (gridEX1.GetRow(i).Cells[0].Value != null)
                            {
                                DataRow dr5 = dtprize.NewRow();
                                dr5["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                                dtprize.Rows.Add(dr5);
                            }
                        }
                    }
                }

            }
        }

        /// <summary>
        /// Filters goods by name while typing. Each search matches the text in its Persian letter
        /// form, its Arabic letter form, or as typed, so stored names match in either spelling.
        /// Clearing the box returns early and keeps the last filter.
        /// </summary>
        private void radTextBox2_TextChanged(object sender, EventArgs e)
        {
            if (radTextBox2.Text.Trim() == "")
            {
                return;
            }
            else
            {
                string name = "";
                string nameok = "";
                // Builds the Arabic-letter form by swapping the Persian yeh and kaf for their
                // Arabic code points; the next two lines build the reverse form.
                name = radTextBox2.Text.Trim().Replace("ی", "ي");
                name = name.Replace("ک", "ك");
                nameok = radTextBox2.Text.Trim().Replace("ي", "ی");
                nameok = nameok.Replace("ك", "ک");
                // Single quotes are doubled because RowFilter uses the same string-literal rules
                // as DataColumn expressions; an unescaped quote would throw.
                dvprod.RowFilter = " (GoodName like '%" + name.Replace("'", "''") + "%' or GoodName LIKE '%" + nameok.Replace("'", "''") + "%' or GoodName LIKE '%" + radTextBox2.Text.Trim().Replace("'", "''") + "%') ";
            }
        }

        /// <summary>
        /// Prefix match on GoodCode, so typing a partial code lists every code that starts with it;
        /// this replaces any name filter in effect.
        /// </summary>
        private void radTextBox1_TextChanged(object sender, EventArgs e)
        {
            if (radTextBox1.Text.Trim() == "")
            {
                return;
            }
            else
                dvprod.RowFilter = " GoodCode like '" + radTextBox1.Text.Trim().Replace("'", "''") + "%'";
        }
        private void cmbPro_SelectedIndexChanged(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Adds the double-clicked good to the basket and works out the prizes afresh. Type-1
        /// prizes are included as they come, the others go through FrmPrizeSelect, and the result
        /// fills dd and dtprize.
        /// </summary>
        private void gridProd_RowDoubleClick(object sender, RowActionEventArgs e)
        {
            if (gridProd.RowCount > 0)
            {
                if (gridProd.CurrentRow != null)
                {
                    if (gridProd.CurrentRow.RowType == RowType.Record)
                    {
                        // A good already in the basket is refused with a message, so each good
                        // appears at most once in dtprod and dtprodpro.
                        DataRow[] dr = dtprod.Select("GoodCode='" + gridProd.GetValue("GoodCode").ToString() + "'");
                        if (dr.Length > 0)
                        {
                            MessageBox.Show("کالای مورد نظر در لیست کالاها وجود دارد");

                            return;
                        }
                        // InvCode "-1" is passed to the entry dialog; a quantity of zero or less,
                        // as when the dialog is closed without entry, adds nothing.
                        FrmOrderProdEntry fo = new FrmOrderProdEntry();
                        fo.prodid = gridProd.GetValue("GoodCode").ToString();
                        fo.prodname = gridProd.GetValue("GoodName").ToString();
                        fo.InvCode = "-1";
                        fo.ShowDialog();
                        if (fo.ProdQty > 0)
                        {
                            DataRow drn = dtprod.NewRow();
                            drn["GoodCode"] = gridProd.GetValue("GoodCode").ToString();
                            drn["GoodName"] = gridProd.GetValue("GoodName").ToString();
                            drn["ProdQty"] = fo.ProdQty;
                            drn["ProdPrice"] = decimal.Parse(fo.ProdPrice);
                            // Line total is quantity times unit price; for example, 3 at 12.5
                            // gives 37.5.
                            drn["SumPrice"] = fo.ProdQty * decimal.Parse(fo.ProdPrice);
                            drn["Delete"] = "حذف";
                            dtprod.Rows.Add(drn);
                            gridBasket.DataSource = dtprod;

                            // The same line goes into dtprodpro so that the procedure sees the
                            // whole basket, including this new good.
                            DataRow dr1 = dtprodpro.NewRow();
                            dr1["ProductID"] = gridProd.GetValue("GoodCode").ToString();
                            dr1["ProdQty"] = fo.ProdQty;
                            dr1["ProdPrice"] = decimal.Parse(fo.ProdPrice);
                            dtprodpro.Rows.Add(dr1);


                            // An empty @dtPrize is sent on add, so earlier selections are not
                            // passed to the procedure; every prize is chosen again below.
                            dtprize.Rows.Clear();

                            SqlParameter[] parameters = new SqlParameter[7];
                            for (int l = 0; l < parameters.Length; l++)
                            {
                                parameters[l] = new SqlParameter();
                            }

                            parameters[0].Value = dtprodpro;
                            parameters[0].ParameterName = "@tblorder";
                            parameters[0].SqlDbType = System.Data.SqlDbType.Structured;
                            parameters[0].TypeName = "dbo.OrderTable";

                            parameters[1].Value = Utility.GetDateNow();
                            parameters[1].ParameterName = "@orderdate";
                            parameters[1].SqlDbType = System.Data.SqlDbType.NVarChar;
                            
                            parameters[2].Value = dtprize;
                            parameters[2].ParameterName = "@dtPrize";
                            parameters[2].SqlDbType = System.Data.SqlDbType.Structured;
                            parameters[2].TypeName = "dbo.PrizeDetailID";

                            parameters[3].Value = 1;
                            parameters[3].ParameterName = "@InvCode";
                            parameters[3].SqlDbType = System.Data.SqlDbType.Int;

                            parameters[4].Value = 1;
                            parameters[4].ParameterName = "@CustomerID";
                            parameters[4].SqlDbType = System.Data.SqlDbType.Int;

                            parameters[5].Value = rdbActive.Checked ?1 :0;
                            parameters[5].ParameterName = "@PromotionStatus";
                            parameters[5].SqlDbType = System.Data.SqlDbType.Int;
                            if (cmbPro.SelectedIndex < 0)
                            {
                                parameters[6].Value = DBNull.Value;

                            }
                            else
                            {
                                parameters[6].Value = cmbPro.SelectedValue.ToString();

                            }
                            parameters[6].ParameterName = "@PromotionTestID";
                            parameters[6].SqlDbType = System.Data.SqlDbType.Int;
                            // Same seven parameters as in the delete path, built from the basket
                            // that now includes the new good.
                            DataTable gettable = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure, "S_Get_SalesPromotion", parameters).Tables[0];
                            // When no prize is returned the method stops here, before dd, gridEX1
                            // and dtprize are updated again.
                            if (gettable.Rows.Count == 0)
                            {
                                return;
                            }

                            // Collects the PrizeDetailID values to show; its int column converts
                            // the string-built values added below.
                            DataTable dtchoise = new DataTable();
                            dtchoise.Columns.Add("PrizeDetailID", typeof(int));
                            // Prizes of type 1 are kept without asking the user.
                            DataRow[] faulse = gettable.Select("PrizeType=1");
                            if (faulse.Length > 0)
                            {
                                foreach (DataRow dr21 in faulse)
                                {
                                    dtchoise.Rows.Add("" + dr21["PrizeDetailID"] + "");
                                }

                            }

                            // Every other prize type goes into a selection list that includes
                            // PrizeID for the selection form.
                            DataRow[] drp = gettable.Select("PrizeType<>1");
                            if (drp.Length > 0)
                            {
                                DataTable gridchoise = new DataTable();
                                gridchoise.Columns.Add("GoodCode");
                                gridchoise.Columns.Add("GoodName");
                                gridchoise.Columns.Add("ProQty");
                                gridchoise.Columns.Add("ProAmount");
                                gridchoise.Columns.Add("ProPayment");
                                gridchoise.Columns.Add("PrizeDetailID");
                                gridchoise.Columns.Add("PrizeID", typeof(int));

                                foreach (DataRow dr3 in drp)
                                {
                                    DataRow drc = gridchoise.NewRow();
                                    drc["GoodCode"] = dr3["GoodCode"];
                                    drc["GoodName"] = dr3["GoodName"];
                                    drc["ProQty"] = dr3["ProQty"];
                                    drc["ProAmount"] = dr3["ProAmount"];
                                    drc["ProPayment"] = dr3["ProPayment"];
                                    drc["PrizeDetailID"] = dr3["PrizeDetailID"];
                                    drc["PrizeID"] = dr3["PrizeID"];
                                    gridchoise.Rows.Add(drc);
                                }

                                if (gridchoise.Rows.Count > 0)
                                {
                                    // ShowDialog blocks until the user closes the selection form;
                                    // its prizedetailid array then holds the chosen ids, which are
                                    // appended to the automatic ones.
                                    FrmPrizeSelect fps = new FrmPrizeSelect();
                                    fps.dt = gridchoise;
                                    fps.ShowDialog();
                                    for (int j = 0; j < fps.prizedetailid.Length; j++)
                                    {
                                        dtchoise.Rows.Add("" + fps.prizedetailid[j] + "");
                                    }

                                }
                            }

                            // Keeps the returned rows whose PrizeDetailID was chosen; for example,
                            // if prizes 5 (type 1), 7 and 9 are returned and the user picks 9, dd
                            // ends up with rows 5 and 9.
                            var joinedData = from table1 in gettable.AsEnumerable()
                                             join table2 in dtchoise.AsEnumerable() on
                                                 (int)table1["PrizeDetailID"] equals (int)table2["PrizeDetailID"]
                                             select new
                                             {
                                                 Column1 = table1["GoodCode"],
                                                 Column2 = table1["GoodName"],
                                                 Column3 = table1["ProAmount"],
                                                 Column4 = table1["ProQty"],
                                                 Column5 = table1["ProPayment"],
                                                 Column6 = table1["PrizeDetailID"]
                                             };

                            // The previous prize list is replaced as a whole, since the procedure
                            // has worked out every prize for the full basket.
                            dd.Rows.Clear();
                            foreach (var l in joinedData)
                            {
                                DataRow dd1 = dd.NewRow();
                                dd1["GoodCode"] = l.Column1;
                                dd1["GoodName"] = l.Column2;
                                dd1["ProQty"] = l.Column4;
                                dd1["ProAmount"] = l.Column3;
                                dd1["ProPayment"] = l.Column5;
                                dd1["PrizeDetailID"] = l.Column6;
                                dd.Rows.Add(dd1);
                            }
                            gridEX1.DataSource = dd;
                            // dtprize is refilled from the displayed rows so that a later delete
                            // joins against these prizes.
                            if (dd.Rows.Count > 0)
                            {
                                dtprize.Clear();
                                for (int i = 0; i < gridEX1.RowCount; i++)
                                {
                                    if (gridEX1.GetRow(i).RowType == RowType.Record)
                                    {
                                        if (gridEX1.GetRow(i).Cells[0].Value != null)
                                        {
                                            DataRow dr5 = dtprize.NewRow();
                                            dr5["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                                            dtprize.Rows.Add(dr5);
                                        }
                                    }
                                }

                            }
                        }
                    }
                }
            }

        }

        /// <summary>
        /// Empties the basket, order lines, prizes and prize list and unbinds both grids; the goods
        /// filter and promotion choice stay as they are.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            dtprize.Rows.Clear();
            dtprod.Rows.Clear();
            dtprodpro.Rows.Clear();
            dd.Rows.Clear();
            gridBasket.DataSource = null;
            gridEX1.DataSource = null;
        }

        private void checkBox1_CheckedChanged(object sender, EventArgs e)
        {
            if (checkBox1.Checked)
            {
                cmbPro.SelectedIndex = 0;
                cmbPro.Enabled = true;
            }
            else
            {
                cmbPro.SelectedIndex = -1;
                cmbPro.Enabled = false;
            }
        }

        /// <summary>
        /// Disposes the designer's component container along with the form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}
