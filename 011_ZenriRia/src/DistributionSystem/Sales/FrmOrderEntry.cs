/*
 * Runs an order-entry window for one customer order. Picking a distribution centre in ucDS loads
 * the product grid with stock figures, and picking a customer fills in that customer's default
 * visitor. Double-clicking a product asks for quantity and price, then adds the item to two
 * parallel tables. It then calls S_Get_SalesPromotion: prizes of PrizeType 1 are taken
 * automatically, the rest are offered in FrmPrizeSelect, and the chosen ones fill the prize grid
 * and dtprize. btnOk sends the basket and the prize IDs to S_Ins_Order when showtype is 1, or to
 * S_Upd_Order when it is 2. Showtype 3 loads a saved order read-only. The caller must set
 * showtype, orderid and the other properties before the form loads.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Janus.Data;
using static JMPUB.Pub1;
using Telerik.WinControls.UI.Docking;
using System.Data.SqlClient;
using Janus.Windows.GridEX;
using ZenriRia.DistributionSystem.Reports.Sales;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmOrderEntry : Form
    {
        /// <summary>
        /// dtprod is the basket bound to gridBasket, including a link-text Delete column. dtprodpro
        /// holds the same items as ProductID/ProdQty/ProdPrice in the column order sent as
        /// dbo.OrderTable. dtprize holds the PrizeDetailID values sent as dbo.PrizeDetailID and is
        /// kept equal to gridEX1's rows after each recompute. dd holds the prize rows shown in
        /// gridEX1. All four are created in FrmOrderEntry_Load, so they are null until the form has
        /// loaded.
        /// </summary>
        DataTable dtprod, dtprodpro, dtprize, dd;
        /// <summary>
        /// View over the last product query, bound to gridProd; the text-box filters act on the
        /// grid's RootTable, not on this view.
        /// </summary>
        DataView dvprod;

        /// <summary>
        /// Identifier of the saved order; LoadGrid matches it to GRDBHeader.idGRDB and to
        /// S_SalesPromotion.OrderID by putting it into the SQL text as an integer.
        /// </summary>
        public int orderid
        {
            set;
            get;
        }
        public int BaseDate
        { get; set; }

        /// <summary>
        /// 1 inserts a new order, 2 loads and then updates an existing one, and 3 loads an order
        /// read-only with input disabled. Read in Load and in every handler, so it must be set
        /// before the form is shown.
        /// </summary>
        public int showtype { set; get; }

        /// <summary>
        /// Write-only setters that push values into the selector controls, so a caller can prefill
        /// customer, distribution centre and visitor before showing the form.
        /// </summary>
        public string Customer { set { ucCustomer.ID = value; } }

        public string OrderDate { set; get; }

        public int RDBaseNo { set; get; }

        public string CustomerName { set { ucCustomer.Value = value; } }

        public string DSID { set { ucDS.ID = value; } }

        public string DSName { set { ucDS.Value = value; } }

        public string VisitorID { set { ucVisitor.ID = value; } }

        public string VisitorName { set { ucVisitor.Value = value; } }

        /// <summary>
        /// Load is hooked here, while the designer code wires every other event.
        /// </summary>
        public FrmOrderEntry()
        {
            InitializeComponent();
            Load += FrmOrderEntry_Load;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // "-1" marks an unselected selector; an empty ID is not caught by these checks.
            if (ucDS.ID == "-1") { MessageBox.Show("مرکز توزیع را انتخاب نمایید"); return; }
            if (ucVisitor.ID == "-1") { MessageBox.Show("ویزیتور را انتخاب نمایید"); return; }
            if (ucCustomer.ID == "-1") { MessageBox.Show("مشتری را انتخاب نمایید"); return; }
            // Edit path: eleven parameters, the last three identifying and dating the existing
            // order.
            if (showtype == 2)   //ویرایش سفارش
            {
                if (MessageBox.Show("آیا برای ثبت تغییرات مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                {
                    return;
                }

                // Every slot is created first, so the indexed assignments below never hit null.
                SqlParameter[] parms = new SqlParameter[11];
                for (int i = 0; i < parms.Length; i++)
                {
                    parms[i] = new SqlParameter();
                }

                // Table-valued parameter; dtprodpro's columns (ProductID, ProdQty, ProdPrice) must
                // stay in the order that dbo.OrderTable expects.
                parms[0].Value = dtprodpro;
                parms[0].ParameterName = "@tblorder";
                parms[0].SqlDbType = SqlDbType.Structured;
                parms[0].TypeName = "dbo.OrderTable";

                // The selector IDs are strings; ADO.NET converts them to Int when the command
                // runs, so a non-numeric ID fails at execution.
                parms[1].Value = ucDS.ID;
                parms[1].ParameterName = "@InvCode";
                parms[1].SqlDbType = SqlDbType.Int;

                parms[2].Value = ucCustomer.ID;
                parms[2].ParameterName = "@CustomerID";
                parms[2].SqlDbType = SqlDbType.Int;

                // Output flag read back after the call; the initial 0 is only a placeholder.
                parms[3].Value = 0;
                parms[3].ParameterName = "@OK";
                parms[3].SqlDbType = SqlDbType.Int;
                parms[3].Direction = ParameterDirection.Output;

                parms[4].Value = ucVisitor.ID;
                parms[4].ParameterName = "@VisitorID";
                parms[4].SqlDbType = SqlDbType.Int;

                // Holds exactly the PrizeDetailID values shown in gridEX1, because every recompute
                // rebuilds it from that grid.
                parms[5].Value = dtprize;
                parms[5].ParameterName = "@dtPrize";
                parms[5].SqlDbType = SqlDbType.Structured;
                parms[5].TypeName = "dbo.PrizeDetailID";

                // An NVarChar output needs a Size; up to 300 characters of the procedure's message
                // come back here and are shown when @OK is 0.
                parms[6].Value = 0;
                parms[6].ParameterName = "@ErrorMessage";
                parms[6].SqlDbType = SqlDbType.NVarChar;
                parms[6].Direction = ParameterDirection.Output;
                parms[6].Size = 300;

                parms[7].Value = txtDesc.Text;
                parms[7].ParameterName = "@Desc";
                parms[7].SqlDbType = SqlDbType.NVarChar;

                parms[8].Value = RDBaseNo;
                parms[8].ParameterName = "@RDBaseNo";
                parms[8].SqlDbType = SqlDbType.Int;

                parms[9].Value = OrderDate;
                parms[9].ParameterName = "@OrderDate";
                parms[9].SqlDbType = SqlDbType.NVarChar;

                parms[10].Value = BaseDate;
                parms[10].ParameterName = "@BaseDate";
                parms[10].SqlDbType = SqlDbType.Int;

                int x = Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Upd_Order", parms);

                // A non-zero @OK closes the form. Otherwise the procedure's message is shown and
                // the form stays open for correction.
                if (int.Parse(parms[3].Value.ToString()) != 0)
                {
                    Close();
                }
                else
                    MessageBox.Show(parms[6].Value.ToString());
            }
            else if (showtype == 1)
            {  //ثبت سفارش
                // Insert path: the same first eight parameters, plus the order type from cmbType.
                if (MessageBox.Show("آیا برای ثبت مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                {
                    return;
                }

                // Nine slots: no @RDBaseNo, @OrderDate or @BaseDate here, but @TGCode at index 8.
                SqlParameter[] parms = new SqlParameter[9];
                for (int i = 0; i < parms.Length; i++)
                {
                    parms[i] = new SqlParameter();
                }

                parms[0].Value = dtprodpro;
                parms[0].ParameterName = "@tblorder";
                parms[0].SqlDbType = SqlDbType.Structured;
                parms[0].TypeName = "dbo.OrderTable";

                parms[1].Value = ucDS.ID;
                parms[1].ParameterName = "@InvCode";
                parms[1].SqlDbType = SqlDbType.Int;

                parms[2].Value = ucCustomer.ID;
                parms[2].ParameterName = "@CustomerID";
                parms[2].SqlDbType = SqlDbType.Int;

                parms[3].Value = 0;
                parms[3].ParameterName = "@OK";
                parms[3].SqlDbType = SqlDbType.Int;
                parms[3].Direction = ParameterDirection.Output;

                parms[4].Value = ucVisitor.ID;
                parms[4].ParameterName = "@VisitorID";
                parms[4].SqlDbType = SqlDbType.Int;

                parms[5].Value = dtprize;
                parms[5].ParameterName = "@dtPrize";
                parms[5].SqlDbType = SqlDbType.Structured;
                parms[5].TypeName = "dbo.PrizeDetailID";

                parms[6].Value = 0;
                parms[6].ParameterName = "@ErrorMessage";
                parms[6].SqlDbType = SqlDbType.NVarChar;
                parms[6].Direction = ParameterDirection.Output;
                parms[6].Size = 300;

                parms[7].Value = txtDesc.Text;
                parms[7].ParameterName = "@Desc";
                parms[7].SqlDbType = SqlDbType.NVarChar;

                // SelectedValue is the TGCode of the chosen row from the list filled in Load.
                parms[8].Value = cmbType.SelectedValue;
                parms[8].ParameterName = "@TGCode";
                parms[8].SqlDbType = SqlDbType.NVarChar;

                int x = Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_Order", parms);

                if (int.Parse(parms[3].Value.ToString()) != 0)
                {
                    Close();
                }
                else
                    MessageBox.Show(parms[6].Value.ToString());
            }

        }

        /// <summary>
        /// Appends the rows of every table in dtToJoin into one new table whose columns copy the
        /// names of the first table's columns, all typed as string. Columns the first table lacks
        /// are dropped. A later table missing one of those names throws on the indexer. Example:
        /// tables of 2 and 3 rows give a 5-row result. An empty array throws on dtToJoin[0].
        /// </summary>
        private static DataTable DtTbl(DataTable[] dtToJoin)
        {
            DataTable returnDt = new DataTable();
            foreach (DataColumn dc in dtToJoin[0].Columns)
            {
                returnDt.Columns.Add(dc.ColumnName);
            }
            foreach (DataTable dt in dtToJoin)
            {
                foreach (DataRow dr in dt.Rows)
                {
                    DataRow drrow = returnDt.NewRow();
                    foreach (DataColumn dc in dtToJoin[0].Columns)
                    {
                        drrow[dc.ColumnName] = dr[dc.ColumnName];
                    }
                    returnDt.Rows.Add(drrow);
                }
            }
            return returnDt;
        }

        /// <summary>
        /// Fills the order-type list, builds the four working tables, limits the distribution
        /// selector, and for showtype 2 or 3 loads the saved order.
        /// </summary>
        private void FrmOrderEntry_Load(object sender, EventArgs e)
        {
            // Order types are the TypeGroups rows granted to TypeNo 1805 with TypeMode 1, leaving
            // out codes 4 and 9.
            DataTable dtype = Utility.DataAdapter(@"select t1.TGCode,t1.TGname from TypeGroups t1 inner join TypeGroupsAccess t2 on  T1.TGCode = T2.TGCode 
where t2.TypeNo=1805 and t2.TypeMode = 1 and t1.TGCode not in (4,9)");
            // DataSource is set before ValueMember and DisplayMember, so the combo box binds once
            // the member names are assigned.
            cmbType.DataSource = dtype;
            cmbType.ValueMember = "TGCode";
            cmbType.DisplayMember = "TGname";

            // Basket shown in gridBasket; SumPrice is stored rather than computed, as ProdQty
            // times ProdPrice when a row is added.
            dtprod = new DataTable();
            dtprod.Columns.Add("GoodCode", typeof(string));
            dtprod.Columns.Add("GoodName", typeof(string));
            dtprod.Columns.Add("ProdQty", typeof(decimal));
            dtprod.Columns.Add("ProdPrice", typeof(decimal));
            dtprod.Columns.Add("SumPrice", typeof(decimal));
            // Holds the link text that gridBasket_LinkClicked reacts to through the column's
            // DataMember.
            dtprod.Columns.Add("Delete", typeof(string));
            // Same items as dtprod, reduced to the three columns the order procedures take.
            dtprodpro = new DataTable();
            dtprodpro.Columns.Add("ProductID", typeof(string));
            dtprodpro.Columns.Add("ProdQty", typeof(decimal));
            dtprodpro.Columns.Add("ProdPrice", typeof(decimal));
            // Single int column, matching dbo.PrizeDetailID.
            dtprize = new DataTable();
            dtprize.Columns.Add("PrizeDetailID", typeof(int));

            // Untyped (string) columns; only LoadGrid fills ExpireType, so it stays empty after a
            // recompute in the basket handlers.
            dd = new DataTable();
            dd.Columns.Add("GoodCode");
            dd.Columns.Add("GoodName");
            dd.Columns.Add("ProQty");
            dd.Columns.Add("ProAmount");
            dd.Columns.Add("ProPayment");
            dd.Columns.Add("PrizeDetailID");
            dd.Columns.Add("ExpireType");

            // Extra condition appended to the selector's lookup, leaving inventory code 10 out of
            // the list.
            ucDS.StrWhere = " and invcode<>10";
            // Both 2 and 3 load the saved order. Only 3 locks the inputs, and the basket and
            // product handlers also return early for 3.
            if (showtype == 2)
            {
                LoadGrid();
            }
            else if (showtype == 3)
            {
                btnOk.Enabled = false;
                ucDS.Enabled = false;
                ucCustomer.Enabled = false;
                ucVisitor.Enabled = false;
                txtDesc.Enabled = false;
                LoadGrid();
            }
        }

        /// <summary>
        /// Removes a basket item when its Delete link is clicked. It then rebuilds dtprodpro from
        /// the grid, asks S_Get_SalesPromotion for prizes again, and refreshes gridEX1 and dtprize
        /// as gridProd_DoubleClick does. Unlike that path, it has no early return when the
        /// procedure gives no rows; dd is then cleared and dtprize stays empty.
        /// </summary>
        private void gridBasket_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (showtype == 3)
                return;//گزارش باشد حدف و فرجه ها نخوام
            if (e.Column != null)
                if (e.Column.DataMember == "Delete")
                {
                    if (MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == System.Windows.Forms.DialogResult.No)
                    {
                        return;
                    }

                    string goodcode;
                    // GetValue reads the grid's current row, which is the row whose link was
                    // clicked.
                    goodcode = gridBasket.GetValue("GoodCode").ToString();
                    DataRow[] drs;
                    // Every basket row with that code is removed. Rows added with Rows.Add are
                    // still in the Added state, so Delete drops them from the table at once.
                    drs = dtprod.Select("GoodCode='" + goodcode.Trim() + "'");
                    foreach (DataRow drr in drs)
                        drr.Delete();

                    // Setting DataSource to null and back makes the grid rebuild from the changed
                    // table.
                    gridBasket.DataSource = null;
                    gridBasket.DataSource = dtprod;
                    // dtprodpro is rebuilt from the grid's record rows rather than by finding one
                    // matching row, so it mirrors what gridBasket now shows. An emptied basket
                    // sends an empty table to the procedure.
                    dtprodpro.Clear();
                    if (dtprod.Rows.Count > 0)
                    {
                        // RowType.Record skips the fixed total row and other non-data rows.
                        for (int i = 0; i < gridBasket.RowCount; i++)
                        {
                            if (gridBasket.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridBasket.GetRow(i).Cells[0].Value != null)
                                {
                                    DataRow dri = dtprodpro.NewRow();
                                    dri["ProductID"] = gridBasket.GetRow(i).Cells["GoodCode"].Value.ToString();
                                    dri["ProdQty"] = gridBasket.GetRow(i).Cells["ProdQty"].Value.ToString();
                                    dri["ProdPrice"] = gridBasket.GetRow(i).Cells["ProdPrice"].Value.ToString();
                                    dtprodpro.Rows.Add(dri);
                                }
                            }
                        }
                    }
                    // The procedure gets an empty @dtPrize on this call; dtprize is refilled from
                    // gridEX1 after the new prizes are shown.
                    dtprize.Rows.Clear();
                    // Five parameters: basket, today's date from Utility.GetDateNow, current
                    // prizes, distribution centre and customer.
                    SqlParameter[] parms = new SqlParameter[5];
                    for (int i = 0; i < parms.Length; i++)
                    {
                        parms[i] = new SqlParameter();
                    }

                    parms[0].Value = dtprodpro;
                    parms[0].ParameterName = "@tblorder";
                    parms[0].SqlDbType = SqlDbType.Structured;
                    parms[0].TypeName = "dbo.OrderTable";

                    parms[1].Value = Utility.GetDateNow(); ;
                    parms[1].ParameterName = "@orderdate";
                    parms[1].SqlDbType = SqlDbType.NVarChar;

                    parms[2].Value = dtprize;
                    parms[2].ParameterName = "@dtPrize";
                    parms[2].SqlDbType = SqlDbType.Structured;
                    parms[2].TypeName = "dbo.PrizeDetailID";

                    parms[3].Value = ucDS.ID;
                    parms[3].ParameterName = "@InvCode";
                    parms[3].SqlDbType = SqlDbType.Int;

                    parms[4].Value = ucCustomer.ID;
                    parms[4].ParameterName = "@CustomerID";
                    parms[4].SqlDbType = SqlDbType.Int;

                    // Only the first result table is used. It supplies PrizeType, PrizeDetailID,
                    // PrizeID and the good and amount columns copied below.
                    DataTable dtt = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure, "S_Get_SalesPromotion", parms).Tables[0];

                    /*# فرجه کلی*/
                    var dtprize1 = new DataTable();
                    // Collects the IDs of the prizes to keep: every PrizeType 1 row plus whatever
                    // the user picks in FrmPrizeSelect.
                    dtprize1.Columns.Add("PrizeDetailID", typeof(int));
                    DataRow[] rows = dtt.Select("PrizeType=1");
                    if (rows.Length > 0)
                    {
                        foreach (DataRow dr1 in rows)
                        {
                            // The ID is added as a string and converted to int by the typed
                            // column; for example "57" is stored as 57.
                            dtprize1.Rows.Add(dr1["PrizeDetailID"] + "");
                        }
                    }

                    // Prizes that are not PrizeType 1 are offered for selection instead of being
                    // kept automatically.
                    DataRow[] rows2 = dtt.Select("PrizeType<>1");
                    if (rows2.Length > 0)
                    {
                        // dt2 copies the display columns and PrizeID into a fresh table handed to
                        // FrmPrizeSelect as its data.
                        DataTable dt2 = new DataTable();
                        dt2.Columns.Add("GoodCode");
                        dt2.Columns.Add("GoodName");
                        dt2.Columns.Add("ProQty");
                        dt2.Columns.Add("ProAmount");
                        dt2.Columns.Add("ProPayment");
                        dt2.Columns.Add("PrizeDetailID");
                        dt2.Columns.Add("PrizeID", typeof(int));
                        foreach (DataRow dr in rows2)
                        {//باقی فرجه ها کلا از طرف فروشنده

                            DataRow drr = dt2.NewRow();
                            drr["GoodCode"] = dr["GoodCode"];
                            drr["GoodName"] = dr["GoodName"];
                            drr["ProQty"] = dr["ProQty"];
                            drr["ProAmount"] = dr["ProAmount"];
                            drr["ProPayment"] = dr["ProPayment"];
                            drr["PrizeDetailID"] = dr["PrizeDetailID"];
                            drr["PrizeID"] = dr["PrizeID"];
                            dt2.Rows.Add(drr);
                        }
                        if (dt2.Rows.Count > 0)
                        {
                            // dtprize is refilled from gridEX1 before the dialog, so
                            // FrmPrizeSelect receives the prize IDs shown before this recompute.
                            dtprize.Clear();
                            for (int i = 0; i < gridEX1.RowCount; i++)
                            {
                                if (gridEX1.GetRow(i).RowType == RowType.Record)
                                {
                                    if (gridEX1.GetRow(i).Cells[0].Value != null)
                                    {
                                        DataRow dri = dtprize.NewRow();
                                        dri["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                                        dtprize.Rows.Add(dri);
                                    }
                                }
                            }
                            // Modal; after it closes, each ID in oo.prizedetailid is added to
                            // dtprize1.
                            FrmPrizeSelect oo = new FrmPrizeSelect();
                            oo.dtprize = dtprize;
                            oo.dt = dt2;
                            oo.ShowDialog();
                            // Cleared again because the final dtprize is built from gridEX1 once
                            // dd has been refilled.
                            dtprize.Clear();

                            for (int i = 0; i < oo.prizedetailid.Length; i++)
                            {
                                dtprize1.Rows.Add(oo.prizedetailid[i] + "");
                            }
                        }
                    }
                    // An inner join keeps only the result rows whose PrizeDetailID appears in
                    // dtprize1, and a row repeats once per matching entry. Example: results with
                    // IDs 3 (PrizeType 1), 5 and 8, where the user picks 8, give dtprize1 {3, 8},
                    // so dd gets the rows for 3 and 8. The cast needs the result column to hold
                    // int values.
                    var query = from table1 in dtt.AsEnumerable()
                                join table2 in dtprize1.AsEnumerable() on (int)table1["PrizeDetailID"] equals (int)table2["PrizeDetailID"]
                                select new
                                {
                                    GoodCode = table1["GoodCode"],
                                    GoodName = table1["GoodName"],
                                    ProAmount = table1["ProAmount"],
                                    ProQty = table1["ProQty"],
                                    ProPayment = table1["ProPayment"],
                                    PrizeDetailID = table1["PrizeDetailID"]
                                };

                    // dd is cleared and refilled rather than replaced, so it stays the one table
                    // the basket handlers write to.
                    dd.Rows.Clear();
                    foreach (var xx in query)
                    {
                        DataRow dr = dd.NewRow();
                        dr["GoodCode"] = xx.GoodCode;
                        dr["GoodName"] = xx.GoodName;
                        dr["ProQty"] = xx.ProQty;
                        dr["ProAmount"] = xx.ProAmount;
                        dr["ProPayment"] = xx.ProPayment;
                        dr["PrizeDetailID"] = xx.PrizeDetailID;
                        dd.Rows.Add(dr);
                    }

                    // Rebinding makes gridEX1 show the refilled dd.
                    gridEX1.DataSource = dd;
                    // dtprize is rebuilt from gridEX1's record rows, so the IDs saved by btnOk are
                    // exactly the prizes displayed; an empty dd leaves dtprize cleared.
                    if (dd.Rows.Count > 0)
                    {
                        dtprize.Clear();
                        for (int i = 0; i < gridEX1.RowCount; i++)
                        {
                            if (gridEX1.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridEX1.GetRow(i).Cells[0].Value != null)
                                {
                                    DataRow dri = dtprize.NewRow();
                                    dri["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                                    dtprize.Rows.Add(dri);
                                }
                            }
                        }
                    }
                }
        }

        /// <summary>
        /// Adds the double-clicked product to the basket. It asks for quantity and price, appends
        /// the item to dtprod and dtprodpro, recomputes promotions through S_Get_SalesPromotion,
        /// and refreshes gridEX1, dd and dtprize. It does nothing for showtype 3.
        /// </summary>
        private void gridProd_DoubleClick(object sender, EventArgs e)
        {
            if (showtype == 3)
                return;//گزارش باشد دبل کلیک نخواد

            // The distribution centre and customer feed both the entry dialog and the promotion
            // call, so a product cannot be added until all three selectors are set.
            if (ucDS.ID == "-1") { MessageBox.Show("مرکز توزیع را انتخاب نمایید"); return; }
            if (ucVisitor.ID == "-1") { MessageBox.Show("ویزیتور را انتخاب نمایید"); return; }
            if (ucCustomer.ID == "-1") { MessageBox.Show("مشتری را انتخاب نمایید"); return; }

            if (gridProd.RowCount > 0)
            {
                if (gridProd.CurrentRow != null)
                {
                    if (gridProd.CurrentRow.RowType == RowType.Record)
                    {
                        // A product already in the basket is refused with the message in the else
                        // branch; quantities are not merged.
                        if (dtprod.Select("GoodCode='" + (gridProd.GetValue("GoodCode")).ToString() + "'").Length == 0)
                        {
                            // The dialog gets the product's code, name, free stock, blocked
                            // quantity, physical quantity and inventory. Afterwards, ProdQty and
                            // the string ProdPrice are read back from it.
                            FrmOrderProdEntry fo;
                            fo = new FrmOrderProdEntry();
                            fo.prodid = gridProd.GetValue("GoodCode").ToString();
                            // LoadGridProd wraps these columns in ISNULL(...,0), so the parsed
                            // values are never DBNull.
                            fo.Stock = decimal.Parse(gridProd.GetValue("stock").ToString());
                            fo.BlockQty = decimal.Parse(gridProd.GetValue("BlockAmount").ToString());
                            fo.prodname = (gridProd.GetValue("GoodName")).ToString();
                            fo.RealQty = decimal.Parse(gridProd.GetValue("stockqty").ToString());
                            fo.InvCode = ucDS.ID;
                            fo.ShowDialog();
                            // A quantity of zero or less adds nothing. Example: ProdQty 3 with
                            // ProdPrice "12500" gives SumPrice 37500.
                            if (fo.ProdQty > 0)
                            {
                                DataRow drProd = dtprod.NewRow();
                                drProd["GoodCode"] = (gridProd.GetValue("GoodCode")).ToString();
                                drProd["GoodName"] = (gridProd.GetValue("GoodName")).ToString();
                                drProd["ProdQty"] = fo.ProdQty;
                                // ProdPrice comes back as text and is parsed with the current
                                // culture each time it is used.
                                drProd["ProdPrice"] = decimal.Parse(fo.ProdPrice);//کالای عادی
                                drProd["SumPrice"] = fo.ProdQty * decimal.Parse(fo.ProdPrice);//کالای عادی
                                drProd["Delete"] = "حذف";
                                dtprod.Rows.Add(drProd);
                                // The same dtprod instance is bound again after the row is added.
                                gridBasket.DataSource = dtprod;

                                // The matching dtprodpro row is appended directly here, whereas
                                // the delete path rebuilds dtprodpro from the grid.
                                DataRow dri1 = dtprodpro.NewRow();
                                dri1["ProductID"] = (gridProd.GetValue("GoodCode")).ToString();
                                dri1["ProdQty"] = fo.ProdQty;
                                dri1["ProdPrice"] = decimal.Parse(fo.ProdPrice);//کالای عادی
                                dtprodpro.Rows.Add(dri1);

                                // The procedure gets an empty @dtPrize here too.
                                dtprize.Rows.Clear();

                                SqlParameter[] parms = new SqlParameter[5];
                                for (int i = 0; i < parms.Length; i++)
                                {
                                    parms[i] = new SqlParameter();
                                }

                                parms[0].Value = dtprodpro;
                                parms[0].ParameterName = "@tblorder";
                                parms[0].SqlDbType = SqlDbType.Structured;
                                parms[0].TypeName = "dbo.OrderTable";

                                parms[1].Value = Utility.GetDateNow(); ;
                                parms[1].ParameterName = "@orderdate";
                                parms[1].SqlDbType = SqlDbType.NVarChar;

                                parms[2].Value = dtprize;
                                parms[2].ParameterName = "@dtPrize";
                                parms[2].SqlDbType = SqlDbType.Structured;
                                parms[2].TypeName = "dbo.PrizeDetailID";

                                parms[3].Value = ucDS.ID;
                                parms[3].ParameterName = "@InvCode";
                                parms[3].SqlDbType = SqlDbType.Int;

                                parms[4].Value = ucCustomer.ID;
                                parms[4].ParameterName = "@CustomerID";
                                parms[4].SqlDbType = SqlDbType.Int;

                                // Same call and parameters as the basket delete path.
                                DataTable dtt = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure, "S_Get_SalesPromotion", parms).Tables[0];
                                
                                // With no promotion rows, the method returns before dd and gridEX1
                                // are touched.
                                if (dtt.Rows.Count == 0) return;

                                /*# فرجه کلی*/
                                var dtprize1 = new DataTable();
                                // PrizeType 1 IDs are kept automatically, as in the delete path.
                                dtprize1.Columns.Add("PrizeDetailID", typeof(int));
                                DataRow[] rows = dtt.Select("PrizeType=1");
                                if (rows.Length > 0)
                                {
                                    foreach (DataRow dr1 in rows)
                                    {
                                        dtprize1.Rows.Add(dr1["PrizeDetailID"] + "");
                                    }
                                }

                                /*# فرجه انتخابی*/
                                DataRow[] rows2 = dtt.Select("PrizeType<>1");
                                if (rows2.Length > 0)
                                {
                                    // Same selection table as in the delete path, holding only the
                                    // prizes the user may choose.
                                    DataTable dt2 = new DataTable();
                                    dt2.Columns.Add("GoodCode");
                                    dt2.Columns.Add("GoodName");
                                    dt2.Columns.Add("ProQty");
                                    dt2.Columns.Add("ProAmount");
                                    dt2.Columns.Add("ProPayment");
                                    dt2.Columns.Add("PrizeDetailID");
                                    dt2.Columns.Add("PrizeID", typeof(int));
                                    foreach (DataRow dr in rows2)
                                    {//باقی فرجه ها کلا از طرف فروشنده

                                        DataRow drr = dt2.NewRow();
                                        drr["GoodCode"] = dr["GoodCode"];
                                        drr["GoodName"] = dr["GoodName"];
                                        drr["ProQty"] = dr["ProQty"];
                                        drr["ProAmount"] = dr["ProAmount"];
                                        drr["ProPayment"] = dr["ProPayment"];
                                        drr["PrizeDetailID"] = dr["PrizeDetailID"];
                                        drr["PrizeID"] = dr["PrizeID"];
                                        dt2.Rows.Add(drr);
                                    }
                                    if (dt2.Rows.Count > 0)
                                    {
                                        // The dialog receives dtprize refilled from gridEX1's
                                        // current rows, as in the delete path.
                                        FrmPrizeSelect oo = new FrmPrizeSelect();
                                        dtprize.Clear();
                                        for (int i = 0; i < gridEX1.RowCount; i++)
                                        {
                                            if (gridEX1.GetRow(i).RowType == RowType.Record)
                                            {
                                                if (gridEX1.GetRow(i).Cells[0].Value != null)
                                                {
                                                    DataRow dri = dtprize.NewRow();
                                                    dri["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                                                    dtprize.Rows.Add(dri);
                                                }
                                            }
                                        }
                                        oo.dtprize = dtprize;
                                        oo.dt = dt2;
                                        oo.ShowDialog();
                                        // Cleared again because dtprize is rebuilt from gridEX1
                                        // after dd is refilled.
                                        dtprize.Clear();
                                        for (int i = 0; i < oo.prizedetailid.Length; i++)
                                        {
                                            dtprize1.Rows.Add(oo.prizedetailid[i] + "");
                                        }
                                    }
                                }

                                // Keeps only result rows whose PrizeDetailID was kept or chosen;
                                // see the worked example in the delete path.
                                var query = from table1 in dtt.AsEnumerable()
                                            join table2 in dtprize1.AsEnumerable() on (int)table1["PrizeDetailID"] equals (int)table2["PrizeDetailID"]
                                            select new
                                            {
                                                GoodCode = table1["GoodCode"],
                                                GoodName = table1["GoodName"],
                                                ProAmount = table1["ProAmount"],
                                                ProQty = table1["ProQty"],
                                                ProPayment = table1["ProPayment"],
                                                PrizeDetailID = table1["PrizeDetailID"]
                                            };

                                // ExpireType is left empty for these rows, because only LoadGrid
                                // fills it.
                                dd.Rows.Clear();
                                foreach (var xx in query)
                                {
                                    DataRow dr = dd.NewRow();
                                    dr["GoodCode"] = xx.GoodCode;
                                    dr["GoodName"] = xx.GoodName;
                                    dr["ProQty"] = xx.ProQty;
                                    dr["ProAmount"] = xx.ProAmount;
                                    dr["ProPayment"] = xx.ProPayment;
                                    dr["PrizeDetailID"] = xx.PrizeDetailID;
                                    dd.Rows.Add(dr);
                                }

                                gridEX1.DataSource = dd;
                                // dtprize ends up holding exactly the IDs shown in gridEX1.
                                if (dd.Rows.Count > 0)
                                {
                                    dtprize.Clear();
                                    for (int i = 0; i < gridEX1.RowCount; i++)
                                    {
                                        if (gridEX1.GetRow(i).RowType == RowType.Record)
                                        {
                                            if (gridEX1.GetRow(i).Cells[0].Value != null)
                                            {
                                                DataRow dri = dtprize.NewRow();
                                                dri["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                                                dtprize.Rows.Add(dri);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        else
                        {
                            MessageBox.Show("کالای مورد نظر در لیست کالاهای سفارش وجود دارد");
                        }
                    }
                }
            }
        }

        /// <summary>
        /// A BlockAmount link opens the blocked-quantity details for the current product and
        /// distribution centre, but only when the amount is non-zero. A GoodCode link opens the
        /// promotions for that product.
        /// </summary>
        private void gridProd_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column != null)
                if (e.Column.DataMember == "BlockAmount")
                {
                    // BlockAmount is rounded and ISNULLed to 0 in LoadGridProd, so the parse
                    // always has a number.
                    if (decimal.Parse(gridProd.GetValue("BlockAmount").ToString()) != 0)
                    {
                        FrmShowBlockQty f1 = new FrmShowBlockQty();
                        f1.GoodCode = gridProd.GetValue("GoodCode").ToString();
                        f1.InvCode = ucDS.ID;
                        f1.ShowDialog();
                    }
                }

            // Separate test on the same column; a given column matches at most one of the two
            // branches.
            if (e.Column != null)
                if (e.Column.DataMember == "GoodCode")
                {
                    FrmShowPromotion f1 = new FrmShowPromotion();
                    f1.GoodCode = gridProd.GetValue("GoodCode").ToString();
                    f1.ShowDialog();
                }
        }

        /// <summary>
        /// Colours product rows pink when free stock is below 1 and green when the product is in an
        /// active promotion. The green assignment comes second, so it wins. Example: stock 0 with
        /// IsPro 1 shows green.
        /// </summary>
        private void gridProd_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                if (e.Row.Cells["stock"].Value != null)
                {
                    if ((decimal.Parse(e.Row.Cells["stock"].Value.ToString().Trim().Trim())) < 1)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightPink;
                        e.Row.RowStyle = style;
                    }
                    // IsPro is checked only when stock is non-null, and LoadGridProd always gives
                    // it 0 or 1.
                    if ((decimal.Parse(e.Row.Cells["IsPro"].Value.ToString().Trim().Trim())) == 1)
                    {
                        GridEXFormatStyle style = new GridEXFormatStyle();
                        style.BackColor = Color.LightGreen;
                        e.Row.RowStyle = style;
                    }
                }
            }
        }

        /// <summary>
        /// Loads a saved order. Lines from GoodRDBase whose header idGRDB equals orderid fill
        /// dtprod and dtprodpro and are bound to gridBasket. Saved prizes from S_SalesPromotion for
        /// the same OrderID fill dd with an ExpireType label and are bound to gridEX1. dtprize is
        /// then rebuilt from that grid, so btnOk resends the saved prizes unless they are
        /// recomputed.
        /// </summary>
        private void LoadGrid()
        {
            DataTable dt1;
            // Amount is rounded to whole units while sumprice uses the unrounded Amount. Example:
            // Amount 2.6 and Fee 100 give ProdQty 3 but SumPrice 260.
            dt1 = Utility.DataAdapter(@"SELECT t1.GoodCode,g.GoodName,round(t1.Amount ,0) Amount,t1.Fee,t1.Amount*t1.Fee sumprice
 FROM dbo.GoodRDBase t1 INNER JOIN  dbo.GRDBHeader t2 ON t2.TypeNo = t1.TypeNo AND t2.FinancYear = t1.FinancYear AND t2.RDBaseNo = t1.RDBaseNo
 INNER JOIN dbo.Good g ON g.GoodCode=t1.GoodCode
 WHERE t2.idGRDB=" + orderid);
            if (dt1.Rows.Count > 0)
            {
                for (int i = 0; i < dt1.Rows.Count; i++)
                {
                    DataRow dri = dtprod.NewRow();
                    dri["GoodCode"] = dt1.Rows[i]["GoodCode"].ToString();
                    dri["GoodName"] = dt1.Rows[i]["GoodName"].ToString();
                    // The string is converted to decimal by the typed ProdQty column.
                    dri["ProdQty"] = dt1.Rows[i]["Amount"].ToString();
                    dri["ProdPrice"] = decimal.Parse(dt1.Rows[i]["Fee"].ToString());
                    dri["SumPrice"] = decimal.Parse(dt1.Rows[i]["sumprice"].ToString());//کالای عادی
                    dri["Delete"] = "حذف";
                    dtprod.Rows.Add(dri);
                    DataRow dri1 = dtprodpro.NewRow();
                    dri1["ProductID"] = dt1.Rows[i]["GoodCode"].ToString();
                    dri1["ProdQty"] = dt1.Rows[i]["Amount"].ToString();
                    dri1["ProdPrice"] = decimal.Parse(dt1.Rows[i]["Fee"].ToString());
                    dtprodpro.Rows.Add(dri1);
                }
            }
            // Bound even when the order has no lines, so the grid shows the empty basket.
            gridBasket.DataSource = dtprod;

            DataTable dt10;
            // The CASE maps PrizePaymenttype to a text label, with a fallback label for any other
            // value. The left joins keep a prize row even without a matching detail or good; a
            // missing GoodName then becomes an empty string through ToString.
            dt10 = Utility.DataAdapter(@"SELECT  t1.RegID, t1.OrderID, g.GoodCode,g.GoodName, t1.ProAmount, 
 t1.ProQty, t1.ProPayment, t1.PromotionID, t1.ConditionID, t1.LevelID, t1.PrizeType, t1.PrizeDetailID,
case PD.PrizePaymenttype when 1 then N'فرجه کل کالاهای فاکتور' when 2 then  N'فرجه کل کالاهای تامین کننده' WHEN 7 THEN N' انقضا زیر 30 روز' WHEN 3 THEN  N' انقضا 30 تا 60 روز ' WHEN 4 THEN  N' انقضا 60 تا 90 روز ' WHEN 5 THEN  N' انقضا 90 تا 180 روز' WHEN 6 THEN  N' انقضا 180 تا 365 روز'  else 'عادی' end AS ExpireType 
FROM S_SalesPromotion t1 LEFT OUTER JOIN S_PromotionPrizeDetails PD ON t1.PrizeDetailID = PD.PrizeDetailID AND t1.GoodCode = PD.GoodCode left outer join dbo.Good g ON g.GoodCode=t1.GoodCode WHERE OrderID=" + orderid);
            if (dt10.Rows.Count > 00)
            {
                for (int i = 0; i < dt10.Rows.Count; i++)
                {
                    DataRow dr = dd.NewRow();
                    dr["GoodCode"] = dt10.Rows[i]["GoodCode"].ToString();
                    dr["GoodName"] = dt10.Rows[i]["GoodName"].ToString();
                    dr["ProQty"] = dt10.Rows[i]["ProQty"].ToString();
                    dr["ProAmount"] = dt10.Rows[i]["ProAmount"].ToString();
                    dr["ProPayment"] = dt10.Rows[i]["ProPayment"].ToString();
                    dr["PrizeDetailID"] = dt10.Rows[i]["PrizeDetailID"].ToString();
                    dr["ExpireType"] = dt10.Rows[i]["ExpireType"].ToString();
                    dd.Rows.Add(dr);
                }
            }
            gridEX1.DataSource = dd;
            // Same rebuild of dtprize from gridEX1 as in the basket handlers.
            if (dd.Rows.Count > 0)
            {
                dtprize.Clear();
                for (int i = 0; i < gridEX1.RowCount; i++)
                {
                    if (gridEX1.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridEX1.GetRow(i).Cells[0].Value != null)
                        {
                            DataRow dri = dtprize.NewRow();
                            dri["PrizeDetailID"] = gridEX1.GetRow(i).Cells["PrizeDetailID"].Value.ToString();
                            dtprize.Rows.Add(dri);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Builds the product list for one inventory: every good with catClassCode 1 or 5 and its
        /// stock figures. Physical stock sums this fiscal year's receipt and delivery rows up to
        /// today, for the chosen inventory plus every inventory with invClass 90. The factor
        /// (-2*RDType+3) gives +1 for RDType 1 and -1 for RDType 2. Blocked stock adds open TypeNo
        /// 1801/1805 documents and uninvoiced promotion quantities, both from the last
        /// TabletLogicalAmountDateCount days. Example: physical 50 and blocked 12 give stock 38,
        /// BlockAmount 12 and stockqty 50.
        /// </summary>
        private void LoadGridProd(string ID)
        {
            // The wait cursor is set before the query and reset once the grid is bound.
            Cursor.Current = Cursors.WaitCursor;
           
            // IsPro is 1 when the good appears in a condition basket of a promotion whose dates
            // include today, whose status is 1, and whose condition status is 0 or null.
            DataTable dt = new DataTable();
            SqlParameter[] parms = new SqlParameter[1];
            parms[0] = new SqlParameter();
            parms[0].Value = ID;
            parms[0].ParameterName = "@DSInvCode";
            parms[0].SqlDbType = SqlDbType.Int;
            dt = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, @"declare @logicalday int =(SELECT     TOP (1) isnull(TabletLogicalAmountDateCount,0)
FROM         Z_Config)
 DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
  DECLARE @BaseDate VARCHAR(10) = (SELECT dbo.SDateN(getdate()));
  DECLARE @FinancYear CHAR(5) = substring(@CurDate, 1, 4);
   declare @BlockDaysLimit int=(select top 1 isnull(TabletLogicalAmountDateCount,0) from Z_Config)
   declare @invcode int=@DSInvCode
SELECT t1.GoodCode,t1.GoodName,t1.GName,t1.CatCode,round(isnull(t2.BlockAmount,0) ,0) as BlockAmount,round(isnull(t2.stock,0),0)stock
,isnull(t2.stockqty,0) stockqty
,(case when isnull(pro.goodcode,'0')='0' then 0 else 1 end)IsPro, dbo.GoodCompInfo.Spec8
FROM dbo.GoodV t1   WITH (NOLOCK)
 LEFT OUTER JOIN dbo.GoodCompInfo WITH (NOLOCK) ON t1.GoodCode = dbo.GoodCompInfo.GoodCode 
left outer join 
  (select GoodCode,sum(stock-isnull(GBAmount,0))Stock,
  sum(isnull(GBAmount,0))  BlockAmount,round(sum(isnull(stock,0)) ,0) stockqty  from (
 SELECT  G.GoodCode
         , round(sum((-2 * H.RDType + 3) * G.Amount),0) AS Stock,0 GBAmount
    FROM
      dbo.GoodRecDlv G WITH (NOLOCK)
      JOIN GoodRecDlvH H WITH (NOLOCK)
        ON G.idRd = H.idRD
    WHERE
      H.FinancYear = @FinancYear
      AND H.RDDate <= @BaseDate and h.invcode in (SELECT  @invcode UNION ALL  SELECT  InvCode FROM Inventory  WHERE invClass=90)  
    GROUP BY H.InvCode
    , G.GoodCode
	union all
select  goodcode ,0,sum(GB.Amount) AS GBAmount
                       FROM
                         dbo.GoodRDBaseV GB WITH (NOLOCK)
                       WHERE
                         GB.TypeNo IN (1801, 1805)
                         AND GB.BaseDate BETWEEN @BaseDate - @BlockDaysLimit AND @BaseDate
                         AND GB.CompeletedAmount = 0
                         AND GB.CompFlag = 0 and gb.InvCode=@InvCode
                         AND FinancYear = @FinancYear
                       GROUP BY
                         goodcode
union all
	select aa.GoodCode,0,sum(aa.ProQty)GBAmount from (
	select h.InvCode,s1.GoodCode,s1.ProQty,s1.BuyPrice from 
(select orderid,GoodCode,sum(ProQty) ProQty,BuyPrice from S_SalesPromotion WITH (NOLOCK)  
where (isnull(FactNo,0)=0 )  and (factdate is  null) group by orderid,BuyPrice,GoodCode
having sum(ProQty)>0) s1 left outer join
(select orderid,GoodCode,sum(ProQty) ProQty from S_SalesPromotion WITH (NOLOCK) 
 where (isnull(FactNo,0)<>0)  group by orderid,GoodCode
having sum(ProQty)>0)s2
on s1.OrderID=s2.OrderID and s1.GoodCode=s2.GoodCode --and s1.BuyPrice=s2.BuyPrice and s1.OrderDate=s2.OrderDate
inner join GRDBHeader h  WITH (NOLOCK) on h.idGRDB=s1.OrderID
where (ISNULL(s2.OrderID, 0) = 0) AND InvCode=@invcode  and  (h.BaseDate  BETWEEN @BaseDate - @BlockDaysLimit  AND @BaseDate) And (FinancYear=@FinancYear)) aa
where aa.InvCode=@invcode
group by aa.GoodCode) ss group by GoodCode) t2 on t1.GoodCode=t2.GoodCode
left outer join 
(SELECT  distinct b.goodcode 
FROM         S_PromotionHeader h inner join  S_PromotionConditions c 
on h.PromotionID=c.PromotionID inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where (@CurDate BETWEEN h.StartDate AND h.EndDate)
    AND (h.PromotionStatus = 1)  and isnull(c.constatus,0)=0) pro on pro.goodcode=t1.GoodCode  WHERE catClassCode in (1,5) OPTION (RECOMPILE)", parms).Tables[0];
            // Each load binds a new view; the code and name filters apply to the grid's RootTable,
            // not to this view.
            dvprod = new DataView(dt);
            gridProd.DataSource = dvprod;
            // Spec8 comes from GoodCompInfo and is made visible explicitly after binding.
            gridProd.RootTable.Columns["Spec8"].Visible = true;
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Opens the customer details for the selected customer ID, passing whatever ID the
        /// selector holds.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            FrmCustomerInfo fc = new FrmCustomerInfo();
            fc.DetailCode1 = ucCustomer.ID;
            fc.ShowDialog();
        }

        /// <summary>
        /// Closes without saving; nothing is sent to the database.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Refreshes a stock page each time it is selected. Codes from both the basket and the
        /// prize grid are collected, and stock rows are loaded for them in the chosen inventory.
        /// The expiry page groups stock by expiry bucket, and the batch page by batch. Other pages
        /// load nothing, and nothing loads while the basket grid has no rows.
        /// </summary>
        private void radPageView1_SelectedPageChanged(object sender, EventArgs e)
        {
            if ((RadPageOrder.SelectedPage).Name == "RadPageOrderExpire")
            {
                if (gridBasket.RowCount > 0)
                {
                    Cursor.Current = Cursors.WaitCursor;
                    string goodcode = "";
                    List<SqlParameter> parms = new List<SqlParameter>();
                    // Each code gets its own parameter, and only the parameter names go into the
                    // SQL text. Example: two basket goods and one prize good give
                    // "@GoodCode0,@GoodCode1,@GoodCode2". A code present in both grids simply
                    // appears twice in the IN list.
                    for (int i = 0; i < gridBasket.RowCount; i++)
                    {
                        if (gridBasket.GetRow(i).RowType == RowType.Record)
                        {
                            if (gridBasket.GetRow(i).Cells["GoodCode"].Value != null)
                            {
                                string pname = "@GoodCode" + parms.Count;
                                goodcode = goodcode + "," + pname;
                                parms.Add(new SqlParameter(pname, gridBasket.GetRow(i).Cells["GoodCode"].Value.ToString()));
                            }
                        }
                    }
                    for (int i = 0; i < gridEX1.RowCount; i++)
                    {
                        if (gridEX1.GetRow(i).RowType == RowType.Record)
                        {
                            if (gridEX1.GetRow(i).Cells["GoodCode"].Value != null)
                            {
                                string pname = "@GoodCode" + parms.Count;
                                goodcode = goodcode + "," + pname;
                                parms.Add(new SqlParameter(pname, gridEX1.GetRow(i).Cells["GoodCode"].Value.ToString()));
                            }
                        }
                    }

                    // Removes the leading comma that the loops put before the first name.
                    goodcode = goodcode.Substring(1);
                    // The inventory ID is passed as a string, and the server converts it where it
                    // is compared.
                    parms.Add(new SqlParameter("@DSInvCode", ucDS.ID));

                    // This local dd is separate from the prize table field of the same name, which
                    // stays untouched.
                    DataTable dd = new DataTable();
                    // Returns this fiscal year's positive stock per good and expiry bucket in the
                    // chosen inventory, turning TypeExp into a text label with a fallback for
                    // other values.
                    dd = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, string.Format(@" DECLARE @FinancYear CHAR(5) =dbo.getFinancYear(dbo.SDateN(GETDATE()));
                                SELECT    GExp.GoodCode,G.GoodName,G.Spec8,G.CountUnit, GExp.secondUnitStock, round(GExp.Stock,0) Stock, round(GExp.Price,0) StockPrice
                                ,case  isnull(GExp.TypeExp,0)  WHEN -1 THEN 'گذشته' WHEN 7 THEN 'زیر 30 روز' WHEN 3 THEN 'بین 30 تا 60 روز' WHEN 4 THEN 'بین 60 تا 90 روز'  WHEN 5 THEN 'بین 90 تا 180 روز' WHEN 6 THEN 'بین 180 تا 365 روز'  ELSE 'عادی' END AS EXPDesc
                                FROM GoodStock_TypeExp GExp INNER JOIN GoodV G ON GExp.GoodCode = G.GoodCode 
                                WHERE GExp.Stock > 0 AND   GExp.FinancYear=@FinancYear AND    GExp.InvCode = @DSInvCode AND GExp.GoodCode In ( {0} ) ", goodcode), parms.ToArray()).Tables[0];

                    DataView dv1;
                    dv1 = new DataView(dd);
                    gridStockExp.DataSource = dv1;

                    Cursor.Current = Cursors.Default;
                }
            }
            else if ((RadPageOrder.SelectedPage).Name == "RadPageOrderBatches")
            {
                // Same parameter building as the expiry page, feeding the batch query.
                if (gridBasket.RowCount > 0)
                {
                    Cursor.Current = Cursors.WaitCursor;
                    string goodcode = "";
                    List<SqlParameter> parms = new List<SqlParameter>();
                    for (int i = 0; i < gridBasket.RowCount; i++)
                    {
                        if (gridBasket.GetRow(i).RowType == RowType.Record)
                        {
                            if (gridBasket.GetRow(i).Cells["GoodCode"].Value != null)
                            {
                                string pname = "@GoodCode" + parms.Count;
                                goodcode = goodcode + "," + pname;
                                parms.Add(new SqlParameter(pname, gridBasket.GetRow(i).Cells["GoodCode"].Value.ToString()));
                            }
                        }
                    }
                    for (int i = 0; i < gridEX1.RowCount; i++)
                    {
                        if (gridEX1.GetRow(i).RowType == RowType.Record)
                        {
                            if (gridEX1.GetRow(i).Cells["GoodCode"].Value != null)
                            {
                                string pname = "@GoodCode" + parms.Count;
                                goodcode = goodcode + "," + pname;
                                parms.Add(new SqlParameter(pname, gridEX1.GetRow(i).Cells["GoodCode"].Value.ToString()));
                            }
                        }
                    }
                    goodcode = goodcode.Substring(1);
                    parms.Add(new SqlParameter("@DSInvCode", ucDS.ID));

                    DataTable dd = new DataTable();
                    // Returns stock per batch up to today from I_ToDateStock_batch, with each
                    // batch's description and expiry date; only rows whose rounded stock is above
                    // zero are kept.
                    dd = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, string.Format(@" DECLARE @FinancYear CHAR(5) =dbo.getFinancYear(dbo.SDateN(GETDATE())) ,@CurDate Int =dbo.SDateN(GETDATE());
    SELECT    G.GoodCode,G.GoodName,G.Spec8,G.CountUnit,S.BatchNo, S.BatchYear, isnull(S.secondUnitStock,0) as secondUnitStock, round(isnull(S.Stock,0),0) Stock, round(isnull(S.Price,0),0) StockPrice, GBB.batchDsc,GBB.strExpireDate FROM dbo.I_ToDateStock_batch(@FinancYear,@CurDate,1) S   Right Outer  JOIN GoodV G ON S.GoodCode = G.GoodCode  INNER JOIN G_GoodBatch GBB ON  S.BatchYear=GBB.FinancYear AND S.GoodCode = GBB.GoodCode AND S.BatchNo = GBB.batchNo     WHERE round(isnull(S.Stock,0),0) > 0  AND    S.InvCode = @DSInvCode AND S.GoodCode In ( {0} ) ", goodcode), parms.ToArray()).Tables[0];

                    DataView dv1;
                    dv1 = new DataView(dd);
                    gridStockBatches.DataSource = dv1;

                    Cursor.Current = Cursors.Default;
                }
            }
        }

        /// <summary>
        /// Lets only digits, backspace (8) and '.' (46) reach the code filter; every other key is
        /// swallowed. The designer also caps the box at 20 characters.
        /// </summary>
        private void radTextBox1_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            if ((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != 8 && e.KeyChar != (char)46)   //8=حرف پاکسازی
            {
                e.Handled = true;   //جلوگیری از نمایش در متن
            }
        }

        /// <summary>
        /// Filters gridProd to codes containing the trimmed text, and clears the filter when the
        /// box is empty. Assigning FilterCondition replaces any name filter, so the last edited box
        /// decides the filter.
        /// </summary>
        private void radTextBox1_TextChanged(object sender, EventArgs e)
        {
            if (radTextBox1.Text.Trim() != "")
            {
                var filterCondition = new GridEXFilterCondition(gridProd.RootTable.Columns["GoodCode"], ConditionOperator.Contains, radTextBox1.Text.Trim());
                // Lets pending window messages run before the filter is applied.
                Application.DoEvents();
                gridProd.RootTable.FilterCondition = filterCondition;
            }
            else
            {
                gridProd.RemoveFilters();
            }
        }

        /// <summary>
        /// Filters product names by three forms of the typed text, joined with OR. One form
        /// switches Persian yeh and keheh to their Arabic letters, one does the reverse, and one is
        /// the text as typed. A name stored with either letter form therefore matches. Like the
        /// code filter, it replaces any filter already on the grid.
        /// </summary>
        private void radTextBox2_TextChanged(object sender, EventArgs e)
        {
            if (radTextBox2.Text.Trim() != "")
            {
                string ss = "";
                string sss = "";
                ss = radTextBox2.Text.Trim().Replace("ی", "ي");
                ss = ss.Replace("ک", "ك");

                sss = radTextBox2.Text.Trim().Replace("ي", "ی");
                sss = sss.Replace("ك", "ک");
                var filterCondition = new GridEXFilterCondition(gridProd.RootTable.Columns["GoodName"], ConditionOperator.Contains, ss);
                filterCondition.AddCondition(LogicalOperator.Or, new GridEXFilterCondition(gridProd.RootTable.Columns["GoodName"], ConditionOperator.Contains, sss));
                filterCondition.AddCondition(LogicalOperator.Or, new GridEXFilterCondition(gridProd.RootTable.Columns["GoodName"], ConditionOperator.Contains, radTextBox2.Text.Trim()));
                Application.DoEvents();
                gridProd.RootTable.FilterCondition = filterCondition;
            }
            else
            {
                gridProd.RemoveFilters();
            }
        }

        /// <summary>
        /// When the customer changes, the visitor selector is prefilled with the customer's ActArea
        /// account from CompanyPersonIdent. A cleared customer ("" or "-1") empties and disables
        /// the visitor selector.
        /// </summary>
        private void ucCustomer_IDChange(object sender, EventArgs e)
        {
            if (ucCustomer.ID == "" || ucCustomer.ID == "-1")
            {
                ucVisitor.Enabled = false;
                radButton1.EnableAnalytics = false;
                ucVisitor.ID = "";
                ucVisitor.Value = "";
            }
            else
            {
                radButton1.EnableAnalytics = true;
                string sq;
                // The inner join drops customers whose ActArea has no account row, and they fall
                // into the final else branch, which leaves an empty, enabled visitor.
                sq = @"SELECT top 1  isnull(C.ActArea,'0') AS VisitorID ,D.DetailAccDesc As VisitorName FROM CompanyPersonIdent C inner JOIN A_DetailAccIdent D ON C.ActArea = D.DetailAccCode  WHERE C.CompanyCode =@CompanyCode";
                SqlParameter[] parms = new SqlParameter[] { new SqlParameter("@CompanyCode", ucCustomer.ID) };
                DataTable tbl = new DataTable();
                tbl = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, sq, parms).Tables[0];
                if (tbl.Rows.Count > 0)
                {
                    // A found visitor is filled in. The selector stays editable unless
                    // objConnect.CompanyName contains the text tested here.
                    if (tbl.Rows[0]["VisitorID"].ToString() != "0")
                    {
                        ucVisitor.Enabled = !(objConnect.CompanyName.Trim().Contains("نخبگا"));
                        ucVisitor.ID = tbl.Rows[0]["VisitorID"].ToString();
                        ucVisitor.Value = tbl.Rows[0]["VisitorName"].ToString();
                    }
                    else
                    {
                        ucVisitor.Enabled = true;
                        ucVisitor.ID = "";
                        ucVisitor.Value = "";
                    }
                }
                else
                {
                    ucVisitor.Enabled = true;
                    ucVisitor.ID = "";
                    ucVisitor.Value = "";
                }
            }
        }

        /// <summary>
        /// A real distribution-centre ID reloads the product grid for that inventory; an empty or
        /// "-1" ID unbinds the grid.
        /// </summary>
        private void ucDS_IDChange(object sender, EventArgs e)
        {
            if (ucDS.ID == "" || ucDS.ID == "-1")
            {
                gridProd.DataSource = null;
            }
            else
            {
                LoadGridProd(ucDS.ID);
            }
        }
    }
}
