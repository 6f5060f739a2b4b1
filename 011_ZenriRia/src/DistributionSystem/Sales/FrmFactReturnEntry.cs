/*
 * Records a product return against a customer's sales invoice. Picking a customer fills the
 * invoice list. Choosing an invoice loads its goods, its promotion goods and the goods the
 * database reports as barred from return. The user enters return quantities, and btnCheck turns
 * them into the return tables and allocates the promotion quantities that must come back. btnOk
 * rejects any barred good and hands those tables to FrmConfirmFactReturn, so btnCheck has to run
 * before btnOk for the tables to hold current data.
 */
namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmFactReturnEntry : System.Windows.Forms.Form
    {
        /// <summary>
        /// Invoice list from LoadCmbFact, bound to cmbFact; the invoice selection handler looks up
        /// FNo in it by idGRDB.
        /// </summary>
        private System.Data.DataTable dt;
        private string fy;
        /// <summary>
        /// FNo of the chosen invoice; it stays null until an invoice is selected, and btnOk opens
        /// the confirmation form only once it is set.
        /// </summary>
        private string factno;
        /// <summary>
        /// Goods with a positive return quantity, rebuilt by btnCheck, shown in gridBasket and
        /// passed on as DtProd.
        /// </summary>
        private System.Data.DataTable dtprod;
        /// <summary>
        /// Holds the result of S_Get_SalesPromotionReturn once btnCheck runs; the table built in
        /// Load is replaced by that result.
        /// </summary>
        private System.Data.DataTable dtprodpro;
        /// <summary>
        /// One row per invoice record line, zero returns included; sent as the table-valued
        /// parameter and passed on as DtRet.
        /// </summary>
        private System.Data.DataTable dtRet;
        /// <summary>
        /// Distinct PrizeDetailID values of the chosen invoice, reloaded on each invoice selection.
        /// </summary>
        private System.Data.DataTable dtprize;
        /// <summary>
        /// Distinct PromotionID values of the chosen invoice, reloaded on each invoice selection.
        /// </summary>
        private System.Data.DataTable dtpromotion;
        /// <summary>
        /// Promotion quantities to give back, filled by the allocation in btnCheck, shown in
        /// gridEX1 and passed on as DtProdPro.
        /// </summary>
        private System.Data.DataTable dtprodproreturn;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox cmbFact;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private System.Windows.Forms.Label label1;
        private UCSelector ucCustomer;
        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Janus.Windows.GridEX.GridEX gridEX1;
        private Janus.Windows.GridEX.GridEX gridFactProd;
        private Telerik.WinControls.UI.RadButton btnCheck;
        private System.Windows.Forms.Label cmbTypr;
        private System.Windows.Forms.ComboBox cmbType;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox txtDesc;
        private UCSelector ucDS;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
        private System.Windows.Forms.ToolStripMenuItem برگشتکلToolStripMenuItem;
        private Telerik.WinControls.UI.RadCollapsiblePanel radCollapsiblePanel1;
        private Janus.Windows.GridEX.GridEX gridFactPro;
        private System.Windows.Forms.CheckBox chkThisYear;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox txtRDNo;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtFactNo;
        private Telerik.WinControls.UI.RadCollapsiblePanel radCollapsiblePanel2;
        private Janus.Windows.GridEX.GridEX gridFactProhabit;
        /// <summary>
        /// Part of cmbFact's selected value after its first four characters; starts as "0" and is
        /// parsed into InidBase.
        /// </summary>
        private string idGRDB = "0";
        private System.ComponentModel.IContainer components = null;


        public FrmFactReturnEntry()
        {
            // The working DataTables are created in the Load handler, so every handler that clears
            // or fills them depends on Load having run first.
            InitializeComponent();
            this.Load += new System.EventHandler(FrmFactReturnEntry_Load);
        }

        /// <summary>
        /// Rebuilds dtRet and dtprod from the quantities typed into gridFactProd, then lets the
        /// stored procedure work out the promotion lines and spreads their quantities over batch
        /// rows. If any row asks for more than it allows, nothing is kept and a message is shown
        /// instead.
        /// </summary>
        private void btnCheck_Click(object sender, System.EventArgs e)
        {

            // Becomes true as soon as any row's RetQty is greater than its Amount; the loop still
            // finishes, and the flag is tested only afterwards.
            bool a = false;
            // Both tables are emptied first, so each press rebuilds them from the grid's current
            // contents.
            dtRet.Clear();
            dtprod.Clear();

            // When the grid has no rows or the current row is not a record, both tables stay empty
            // but the procedure below is still called, with an empty dtRet.
            if (gridFactProd.RowCount > 0)
            {
                if (gridFactProd.CurrentRow != null)
                {
                    if (gridFactProd.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        for (int x = 0; x < gridFactProd.RowCount; x++)
                        {
                            // Group and other non-record rows are skipped.
                            if (gridFactProd.GetRow(x).RowType == Janus.Windows.GridEX.RowType.Record)
                            {

                                if (gridFactProd.GetRow(x).Cells[0].Value != null)
                                {
                                    // A blank RetQty skips the limit check; it is treated as zero
                                    // below.
                                    if (gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString().Trim() != "")
                                    {
                                        // Amount is the net quantity from the invoice query
                                        // (BaseFact minus earlier returns). Example: BaseFact 8
                                        // with 3 already returned gives Amount 5, so a RetQty of 7
                                        // sets the flag.
                                        if (int.Parse(gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString().Trim()) > int.Parse(gridFactProd.GetRow(x).Cells["Amount"].Value.ToString().Trim()))
                                        {
                                            a = true;
                                        }
                                    }

                                    // Every record row goes into dtRet, even with zero return; its
                                    // Amount takes the original BaseFact quantity, not the
                                    // remaining Amount.
                                    System.Data.DataRow r = dtRet.NewRow();
                                    r["GoodCode"] = gridFactProd.GetRow(x).Cells["GoodCode"].Value.ToString();
                                    r["BatchNo"] = gridFactProd.GetRow(x).Cells["BatchNo"].Value.ToString();
                                    r["BatchYear"] = gridFactProd.GetRow(x).Cells["BatchYear"].Value.ToString();
                                    r["Amount"] = gridFactProd.GetRow(x).Cells["BaseFact"].Value.ToString();
                                    r["Fee"] = gridFactProd.GetRow(x).Cells["Fee"].Value.ToString();
                                    r["RetQty"] = gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString() == "" ? "0" : gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString();

                                    dtRet.Rows.Add(r);
                                    // Only rows with a positive return reach dtprod, where Amount
                                    // holds the return quantity and DisAmount is fixed at 0.
                                    if (int.Parse(gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString() == "" ? "0" : gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString()) > 0)
                                    {
                                        System.Data.DataRow rr = dtprod.NewRow();
                                        rr["GoodCode"] = gridFactProd.GetRow(x).Cells["GoodCode"].Value.ToString();
                                        rr["BatchNo"] = gridFactProd.GetRow(x).Cells["BatchNo"].Value.ToString();
                                        rr["BatchYear"] = gridFactProd.GetRow(x).Cells["BatchYear"].Value.ToString();
                                        rr["Amount"] = gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString() == "" ? "0" : gridFactProd.GetRow(x).Cells["RetQty"].Value.ToString();
                                        rr["GoodName"] = gridFactProd.GetRow(x).Cells["GoodName"].Value.ToString();
                                        rr["batchDsc"] = gridFactProd.GetRow(x).Cells["batchDsc"].Value.ToString();
                                        rr["DisAmount"] = 0;
                                        dtprod.Rows.Add(rr);
                                    }
                                }

                            }

                        }
                    }

                }

            }
            // When any row is over its limit, the working tables are emptied and the message is
            // shown.
            if (a == false)
            {
                gridBasket.DataSource = dtprod;
                // Three parameters: dtRet as a dbo.ReturnFactTable table-valued parameter, then
                // the invoice number and year from the current selection.
                System.Data.SqlClient.SqlParameter[] parameter = new System.Data.SqlClient.SqlParameter[3];
                for (int i = 0; i < parameter.Length; i++)
                {
                    parameter[i] = new System.Data.SqlClient.SqlParameter();
                }
                parameter[0].Value = dtRet;
                parameter[0].ParameterName = "@tblRet";
                parameter[0].SqlDbType = System.Data.SqlDbType.Structured;
                parameter[0].TypeName = "dbo.ReturnFactTable";

                parameter[1].Value = factno;
                parameter[1].ParameterName = "@FactNo";
                parameter[1].SqlDbType = System.Data.SqlDbType.Int;

                parameter[2].Value = fy;
                parameter[2].ParameterName = "@FactYear";
                parameter[2].SqlDbType = System.Data.SqlDbType.Int;

                // Only the first result table is used.
                dtprodpro = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.StoredProcedure, "S_Get_SalesPromotionReturn", parameter).Tables[0];
                // str keeps the GoodCode of the previous row; promotion keeps the quantity of that
                // good that earlier rows could not take. The carry applies only while consecutive
                // rows share a GoodCode, so the procedure's row order decides how quantities are
                // spread.
                string str = "0";
                decimal promotion = 0;
                dtprodproreturn.Rows.Clear();
                if (dtprodpro.Rows.Count > 0)
                {
                    for (int x = 0; x < dtprodpro.Rows.Count; x++)
                    {
                        // When ProQty equals Amount, the row takes its full ProQty. It records its
                        // GoodCode in str and clears the carried amount when a new good starts.
                        if (decimal.Parse(dtprodpro.Rows[x]["ProQty"].ToString()) == decimal.Parse(dtprodpro.Rows[x]["Amount"].ToString()))
                        {
                            System.Data.DataRow r = dtprodproreturn.NewRow();
                            r["GoodCode"] = dtprodpro.Rows[x]["GoodCode"].ToString();
                            r["GoodName"] = dtprodpro.Rows[x]["GoodName"].ToString();
                            r["batchDsc"] = dtprodpro.Rows[x]["batchDsc"].ToString();
                            r["BatchNo"] = dtprodpro.Rows[x]["BatchNo"].ToString();
                            r["BatchYear"] = dtprodpro.Rows[x]["BatchYear"].ToString();
                            r["ProAmount"] = dtprodpro.Rows[x]["ProAmount"].ToString();
                            r["ProQty"] = dtprodpro.Rows[x]["ProQty"].ToString();
                            dtprodproreturn.Rows.Add(r);
                            if (str != dtprodpro.Rows[x]["GoodCode"].ToString())
                            {
                                promotion = 0;
                            }
                            str = dtprodpro.Rows[x]["GoodCode"].ToString();
                        }
                        else
                        {
                            // For a good G with rows (ProQty 10, Amount 6), (Amount 3), (Amount
                            // 5): the first row gets 6 and carries 4, the second gets 3 and
                            // carries 1, and the third gets 1 and clears the carry.
                            System.Data.DataRow r = dtprodproreturn.NewRow();
                            r["GoodCode"] = dtprodpro.Rows[x]["GoodCode"].ToString();
                            r["GoodName"] = dtprodpro.Rows[x]["GoodName"].ToString();
                            r["batchDsc"] = dtprodpro.Rows[x]["batchDsc"].ToString();
                            r["BatchNo"] = dtprodpro.Rows[x]["BatchNo"].ToString();
                            r["BatchYear"] = dtprodpro.Rows[x]["BatchYear"].ToString();
                            r["ProAmount"] = dtprodpro.Rows[x]["ProAmount"].ToString();
                            // A row of the same good that arrives with no carry left is not added
                            // at all.
                            if (str == dtprodpro.Rows[x]["GoodCode"].ToString())
                            {
                                if (promotion != 0)
                                {
                                    if (promotion <= decimal.Parse(dtprodpro.Rows[x]["Amount"].ToString()))
                                    {
                                        r["ProQty"] = promotion;
                                        promotion = 0;
                                        dtprodproreturn.Rows.Add(r);
                                    }
                                    else
                                    {
                                        r["ProQty"] = dtprodpro.Rows[x]["Amount"].ToString();
                                        promotion = promotion - decimal.Parse(dtprodpro.Rows[x]["Amount"].ToString());
                                        dtprodproreturn.Rows.Add(r);
                                    }
                                }
                            }
                            else
                            {
                                // The first row of a new good takes ProQty when it fits within
                                // Amount; otherwise it takes Amount and carries the excess.
                                if (decimal.Parse(dtprodpro.Rows[x]["ProQty"].ToString()) <= decimal.Parse(dtprodpro.Rows[x]["Amount"].ToString()))
                                {
                                    r["ProQty"] = dtprodpro.Rows[x]["ProQty"].ToString();
                                    promotion = 0;
                                    dtprodproreturn.Rows.Add(r);
                                }
                                else
                                {
                                    r["ProQty"] = dtprodpro.Rows[x]["Amount"].ToString();
                                    promotion = decimal.Parse(dtprodpro.Rows[x]["ProQty"].ToString()) - decimal.Parse(dtprodpro.Rows[x]["Amount"].ToString());
                                    dtprodproreturn.Rows.Add(r);
                                }
                            }
                            str = dtprodpro.Rows[x]["GoodCode"].ToString();
                        }
                    }
                }
                gridEX1.DataSource = dtprodproreturn;
            }
            else
            {
                dtRet.Clear();
                dtprod.Clear();
                dtprodproreturn.Rows.Clear();
                System.Windows.Forms.MessageBox.Show("تعداد برگشتی نباید از تعداد قابل برگشت بیشتر باشد");
            }

        }

        /// <summary>
        /// Blocks the return when a barred good is being returned, either in the grid's current
        /// quantities or in the dtprod built by the last btnCheck. Otherwise it opens the
        /// confirmation form with the tables from btnCheck.
        /// </summary>
        private void btnOk_Click(object sender, System.EventArgs e)
        {
            if (gridFactProhabit.RowCount > 0)
            {
                // Reads RetQty straight from the grid, so barred goods entered after the last
                // btnCheck press are caught too.
                for (int i = 0; i < gridFactProd.RowCount; i++)
                {
                    for (int x = 0; x < gridFactProhabit.RowCount; x++)
                    {
                        if (gridFactProd.GetRow(i).Cells["GoodCode"].Value.ToString() == gridFactProhabit.GetRow(x).Cells["GoodCode"].Value.ToString() && int.Parse(gridFactProd.GetRow(i).Cells["RetQty"].Value.ToString() == "" ? "0" : gridFactProd.GetRow(i).Cells["RetQty"].Value.ToString()) > 0)
                        {
                            System.Windows.Forms.MessageBox.Show("کالای ممنوع برای مرجوعی موجود می باشد لطفا کالاهای ممنوع مشاهده و از لیست مرجوعی ها حدف گردد. ");
                            // Opens the barred-goods panel so the user sees which goods caused the
                            // refusal.
                            radCollapsiblePanel2.Expand();
                            return;
                        }
                    }
                }
                // The second pass checks the basket built by btnCheck, which may differ from what
                // the grid now shows.
                for (int i = 0; i < dtprod.Rows.Count; i++)
                {
                    for (int x = 0; x < gridFactProhabit.RowCount; x++)
                    {
                        if (dtprod.Rows[i]["GoodCode"].ToString() == gridFactProhabit.GetRow(x).Cells["GoodCode"].Value.ToString())
                        {
                            System.Windows.Forms.MessageBox.Show("کالای ممنوع برای مرجوعی موجود می باشد لطفا کالاهای ممنوع مشاهده و از لیست مرجوعی ها حدف گردد. ");
                            radCollapsiblePanel2.Expand();
                            return;
                        }
                    }
                }
            }
            if (factno != null)
            {
                FrmConfirmFactReturn f = new FrmConfirmFactReturn();
                f.DtProd = dtprod;
                f.DtProdPro = dtprodproreturn;
                // idGRDB, factno and fy are strings set by the invoice selection handler and
                // parsed here; cmbType must have a selected value for TGCode to parse.
                f.InidBase = int.Parse(idGRDB);
                f.FactNo = int.Parse(factno);
                f.FactYear = int.Parse(fy);
                f.DtRet = dtRet;
                f.TGCode = int.Parse(cmbType.SelectedValue.ToString());
                f.Desc = txtDesc.Text;
                f.ShowDialog();
                // This form closes only when the confirmation form reports success; otherwise the
                // user can keep editing.
                if (f.ok)
                {
                    Close();

                }
            }
        }


        /// <summary>
        /// Loads everything for the chosen invoice. The selected value is the year followed by
        /// idGRDB, so a value made of a four-digit year and then 57 gives fy as that year and
        /// idGRDB "57".
        /// </summary>
        private void cmbFact_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (cmbFact.SelectedIndex >= 0)
            {

                // Clears data from the previous invoice, and unbinds gridEX1 so stale promotion
                // returns vanish until btnCheck runs again.
                dtprodpro.Rows.Clear();
                dtprod.Rows.Clear();
                dtprize.Rows.Clear();
                dtpromotion.Rows.Clear();
                dtRet.Rows.Clear();
                gridEX1.DataSource = null;
                // Assumes dt holds a row with this idGRDB, since rows[0] is read directly.
                System.Data.DataRow[] rows = dt.Select("idGRDB=" + cmbFact.SelectedValue.ToString().Substring(4, cmbFact.SelectedValue.ToString().Length - 4));
                // factno and fy must be assigned before FactParameters is called below, because it
                // reads these fields.
                factno = rows[0]["FNo"].ToString();
                idGRDB = cmbFact.SelectedValue.ToString().Substring(4, cmbFact.SelectedValue.ToString().Length - 4);
                fy = cmbFact.SelectedValue.ToString().Substring(0, 4);
                dtprize = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.Text, "select distinct PrizeDetailID from S_SalesPromotion where FactNo=@FactNo And FinancYear=@FactYear ", FactParameters()).Tables[0];
                dtpromotion = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.Text, "select distinct PromotionID from S_SalesPromotion where FactNo=@FactNo And FinancYear=@FactYear ", FactParameters()).Tables[0];

                System.Data.SqlClient.SqlParameter pIdGRDB = new System.Data.SqlClient.SqlParameter("@idGRDB", System.Data.SqlDbType.Int);
                pIdGRDB.Value = idGRDB;
                // Sums per good and batch. BaseFact adds the rows of type 1803, Ret adds the rows
                // of type 1810 with their sign flipped, and Amount is their net. RetQty starts at
                // 0 for the user to fill in.
                System.Data.DataTable dtfact = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.Text,
                @"select idGRDB,DetailCode2,g.GoodCode,g.GoodName,g.BatchNo,g.BatchYear,b.batchDsc,
cast (sum((case g.TypeNo when 1803 then  g.Amount  else 0 end)) as int) BaseFact
,cast (sum((case g.TypeNo when 1810 then  g.Amount*-1  else 0 end)) as int) Ret,cast (sum(
 (case g.TypeNo when 1810 then  g.Amount*-1 when 1803 then  g.Amount else 0 end)) as int) Amount,0 RetQty,h.Fee 
from GoodRDBaseV h inner join GoodRecDlvV g 
	on H.Id = G.BaseItemID 
	inner join G_GoodBatch b on g.BatchNo=b.batchNo and g.BatchYear=b.FinancYear and g.GoodCode=b.GoodCode
	where  idGRDB = @idGRDB 
	group by idGRDB,DetailCode2,g.GoodCode,g.GoodName,g.BatchNo,g.BatchYear,b.batchDsc,h.Fee 
   ", new System.Data.SqlClient.SqlParameter[] { pIdGRDB }).Tables[0];

                gridFactProd.DataSource = dtfact;


                // The first two lines begin with -- and are SQL comments, so only the final select
                // runs; it loads the invoice's rows of type 1806 with their quantity as ProQty.
                System.Data.DataTable pro = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.Text, "--declare @rdb int;declare @fy int;" + System.Environment.NewLine +
"--select @rdb=rdbaseno,@fy=financyear from grdbheader where idgrdb=@idGRDB " + System.Environment.NewLine +
@"select g.GoodCode,g.GoodName,g.BatchNo,g.BatchYear,b.batchDsc,cast (Amount as bigint)ProQty
 from goodrecdlvv g 
inner join G_GoodBatch b on g.BatchNo=b.batchNo and g.BatchYear=b.FinancYear and g.GoodCode=b.GoodCode
where g.factno=@FactNo and g.typeno=1806 and g.factyear=@FactYear", FactParameters()).Tables[0];

                gridFactPro.DataSource = pro;

                // Gathers every GoodCode from both the invoice lines and the promotion lines,
                // duplicates kept, to send as a dbo.ProductID table.
                System.Data.DataTable _dtGoodcode = new System.Data.DataTable();
                gridFactProhabit.DataSource = null;
                _dtGoodcode.Columns.Add("GoodCode", typeof(string));

                for (int i = 0; i < dtfact.Rows.Count; i++)
                {
                    System.Data.DataRow _dtRow = _dtGoodcode.NewRow();
                    _dtRow["GoodCode"] = dtfact.Rows[i]["GoodCode"].ToString();
                    _dtGoodcode.Rows.Add(_dtRow);
                }
                for (int i = 0; i < pro.Rows.Count; i++)
                {
                    System.Data.DataRow _dtRow = _dtGoodcode.NewRow();
                    _dtRow["GoodCode"] = pro.Rows[i]["GoodCode"].ToString();
                    _dtGoodcode.Rows.Add(_dtRow);
                }
                System.Data.SqlClient.SqlParameter[] parameter = new System.Data.SqlClient.SqlParameter[5];
                for (int i = 0; i < parameter.Length; i++)
                {
                    parameter[i] = new System.Data.SqlClient.SqlParameter();
                }
                parameter[0].Value = _dtGoodcode;
                parameter[0].ParameterName = "@Goods";
                parameter[0].SqlDbType = System.Data.SqlDbType.Structured;
                parameter[0].TypeName = "dbo.ProductID";

                // The display text from LoadCmbFact has three labelled parts split by colons, so
                // index 3 is the invoice date that follows the last label.
                parameter[1].Value = cmbFact.Text.Split(':')[3].Trim();
                parameter[1].ParameterName = "@date";
                parameter[1].SqlDbType = System.Data.SqlDbType.Char;

                parameter[2].Value = ucDS.ID;
                parameter[2].ParameterName = "@DSID";
                parameter[2].SqlDbType = System.Data.SqlDbType.Int;

                // Uses DetailCode2 of the first invoice line, so the invoice must have at least
                // one line.
                parameter[3].Value = dtfact.Rows[0]["DetailCode2"];
                parameter[3].ParameterName = "@VisitorID";
                parameter[3].SqlDbType = System.Data.SqlDbType.Int;

                parameter[4].Value = ucCustomer.ID;
                parameter[4].ParameterName = "@CustomerID";
                parameter[4].SqlDbType = System.Data.SqlDbType.Int;


                // The result feeds gridFactProhabit, which btnOk checks before it allows the
                // return.
                System.Data.DataTable _dt = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.StoredProcedure, "S_Sp_CheckProhibitGoodSRet", parameter).Tables[0];
                gridFactProhabit.DataSource = _dt;


            }
        }

        private System.Data.SqlClient.SqlParameter[] FactParameters()
        {
            System.Data.SqlClient.SqlParameter pFactNo = new System.Data.SqlClient.SqlParameter("@FactNo", System.Data.SqlDbType.Int);
            pFactNo.Value = factno;
            System.Data.SqlClient.SqlParameter pFactYear = new System.Data.SqlClient.SqlParameter("@FactYear", System.Data.SqlDbType.Int);
            pFactYear.Value = fy;
            return new System.Data.SqlClient.SqlParameter[] { pFactNo, pFactYear };
        }

        private void FrmFactReturnEntry_Load(object sender, System.EventArgs e)
        {
            // 1<>1 is always false, so the customer selector lists nothing until ucDS_IDChange
            // replaces the filter.
            ucCustomer.StrWhere = " and 1<>1";
            dtprod = new System.Data.DataTable();
            dtprod.Columns.Add("GoodCode", typeof(string));
            dtprod.Columns.Add("GoodName", typeof(string));
            dtprod.Columns.Add("batchDsc", typeof(string));
            dtprod.Columns.Add("BatchNo", typeof(string));
            dtprod.Columns.Add("BatchYear", typeof(string));
            dtprod.Columns.Add("Amount", typeof(decimal));
            dtprod.Columns.Add("DisAmount", typeof(decimal));

            // Its column order has to match dbo.ReturnFactTable, because table-valued parameters
            // are matched by position. BatchNo is int, so the strings btnCheck assigns are
            // converted on insert.
            dtRet = new System.Data.DataTable();
            dtRet.Columns.Add("GoodCode", typeof(string));
            dtRet.Columns.Add("BatchNo", typeof(int));
            dtRet.Columns.Add("BatchYear", typeof(string));
            dtRet.Columns.Add("Amount", typeof(decimal));
            dtRet.Columns.Add("Fee", typeof(decimal));
            dtRet.Columns.Add("RetQty", typeof(decimal));

            dtprize = new System.Data.DataTable();
            dtprize.Columns.Add("PrizeDetailID", typeof(int));

            dtpromotion = new System.Data.DataTable();
            dtpromotion.Columns.Add("GoodCode", typeof(int));

            dtprodpro = new System.Data.DataTable();
            dtprodpro.Columns.Add("GoodCode", typeof(string));
            dtprodpro.Columns.Add("GoodName", typeof(string));
            dtprodpro.Columns.Add("batchDsc", typeof(string));
            dtprodpro.Columns.Add("BatchNo", typeof(string));
            dtprodpro.Columns.Add("BatchYear", typeof(string));
            dtprodpro.Columns.Add("ProQty", typeof(decimal));
            dtprodpro.Columns.Add("ProAmount", typeof(decimal));

            // The return types whose TGCode btnOk passes on come from the groups that
            // TypeGroupsAccess links to type 1810 with mode 2.
            System.Data.DataTable _dt = Utility.DataAdapter(@"select t1.TGCode,t1.TGname from TypeGroups t1 inner join TypeGroupsAccess t2 on  T1.TGCode = T2.TGCode 
where t2.TypeNo=1810 and t2.TypeMode = 2");
            cmbType.DataSource = _dt;
            cmbType.ValueMember = "TGCode";
            cmbType.DisplayMember = "TGname";

            // Same columns as dtprodpro, so the allocation in btnCheck can copy values across one
            // to one.
            dtprodproreturn = new System.Data.DataTable();
            dtprodproreturn.Columns.Add("GoodCode", typeof(string));
            dtprodproreturn.Columns.Add("GoodName", typeof(string));
            dtprodproreturn.Columns.Add("batchDsc", typeof(string));
            dtprodproreturn.Columns.Add("BatchNo", typeof(string));
            dtprodproreturn.Columns.Add("BatchYear", typeof(string));
            dtprodproreturn.Columns.Add("ProQty", typeof(decimal));
            dtprodproreturn.Columns.Add("ProAmount", typeof(decimal));

        }

        private void gridBasket_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {

        }

        private void gridFactProd_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
        {

        }

        /// <summary>
        /// Fills cmbFact with the selected customer's invoices, newest first. Without a valid
        /// customer the old list is only cleared.
        /// </summary>
        private void LoadCmbFact()
        {
            if (dt != null)
            {
                dt.Clear();
            }

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor;

            string str = "";
            // A fixed lower bound on the invoice date is always applied; the optional filters
            // below are appended to it.
            str = " and h.strdate > '1394/08/03'";
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
            {
                System.Collections.Generic.List<System.Data.SqlClient.SqlParameter> parameters = new System.Collections.Generic.List<System.Data.SqlClient.SqlParameter>();
                parameters.Add(new System.Data.SqlClient.SqlParameter("@CustomerID", ucCustomer.ID));

                // @FinancYear is declared inside the SQL batch from the first four characters of
                // dbo.SDate(getdate()), so it needs no client parameter.
                if (chkThisYear.Checked)
                { str += " and g.FinancYear = @FinancYear"; }

                if (txtFactNo.Text.Trim() != "")
                {
                    str += " and g.FactNo=@FactNo";
                    parameters.Add(new System.Data.SqlClient.SqlParameter("@FactNo", txtFactNo.Text.Trim()));
                }

                if (txtRDNo.Text.Trim() != "")
                {
                    str += " and g.BaseNo=@BaseNo";
                    parameters.Add(new System.Data.SqlClient.SqlParameter("@BaseNo", txtRDNo.Text.Trim()));
                }

                // FactNo joins the year and idGRDB into one value, which the selection handler
                // splits back at position 4. DisplayMember ends with the date, which that handler
                // reads through Split(':')[3].
                dt = Utility.ExecuteDataset(Utility.cnn, System.Data.CommandType.Text, " DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));   DECLARE @FinancYear CHAR(5) = substring(@CurDate, 1, 4); select distinct g.FactNo As FNo,h.idGRDB, ltrim(rtrim(g.FactYear))+ltrim(rtrim(cast (h.idGRDB as char(10)))) As FactNo,  N' شماره تایید درخواست  :  ' + ltrim(rtrim(cast (h.RDBaseNo as char(10))))  + N' شماره فاکتور  :  '+ ltrim(rtrim(cast (g.FactNo as char(10))))    +N' تاریخ فاکتور  :  '+ g.StrDate As  DisplayMember, g.StrDate ,g.FinancYear from GRDBHeader h inner join GoodRecDlvV g  on g.BaseNo=h.RDBaseNo and g.BaseTypeNo = h.TypeNo and g.DetailCode= h.DetailCode1 and g.BaseYear=h.FinancYear where DetailCode1 = @CustomerID  And  g.FactType=12 and g.TypeNo=1803 " + str + "  order by g.StrDate desc", parameters.ToArray()).Tables[0];
                cmbFact.DataSource = dt;
                cmbFact.ValueMember = "FactNo";
                cmbFact.DisplayMember = "DisplayMember";

            }
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;


        }
        private void radButton7_Click(object sender, System.EventArgs e)
        {
            Close();
        }

        private void txtFactNo_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Enter with non-empty text reloads the invoice list using the invoice number filter.
            if (e.KeyCode == System.Windows.Forms.Keys.Return)
            {
                if (txtFactNo.Text.Trim() != "")
                {
                    LoadCmbFact();
                }
            }
        }

        private void txtRDNo_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Return)
            {
                // Enter with non-empty text reloads the invoice list using the base number filter.
                if (txtRDNo.Text.Trim() != "")
                {
                    LoadCmbFact();
                }
            }
        }

        private void ucCustomer_IDChange(object sender, System.EventArgs e)
        {
            // Every change of customer reloads the list, including a change to an empty or -1 ID,
            // which just clears it.
            LoadCmbFact();
        }

        private void ucDS_IDChange(object sender, System.EventArgs e)
        {
            // An empty or -1 distributor leaves the previous filter in place, so right after Load
            // the customer list stays empty.
            if (ucDS.ID != "" && ucDS.ID != "-1")
            {
                ucCustomer.StrWhere = " and invcode=" + ucDS.ID;
            }
        }

        /// <summary>
        /// Sets RetQty to the full remaining Amount on every record row whose Amount is positive;
        /// other rows keep their values. The tables are not rebuilt here, so btnCheck has to be
        /// pressed afterwards.
        /// </summary>
        private void برگشتکلToolStripMenuItem_Click(object sender, System.EventArgs e)
        {
            if (gridFactProd.RowCount > 0)
            {
                if (gridFactProd.CurrentRow != null)
                {
                    if (gridFactProd.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        for (int x = 0; x < gridFactProd.RowCount; x++)
                        {
                            if (gridFactProd.GetRow(x).RowType == Janus.Windows.GridEX.RowType.Record)
                            {

                                if (gridFactProd.GetRow(x).Cells[0].Value != null)
                                {
                                    if (int.Parse(gridFactProd.GetRow(x).Cells["Amount"].Value.ToString().Trim()) > 0)
                                    {
                                        gridFactProd.GetRow(x).BeginEdit();
                                        gridFactProd.GetRow(x).Cells["RetQty"].Value = gridFactProd.GetRow(x).Cells["Amount"].Value;
                                        gridFactProd.GetRow(x).EndEdit();
                                    }
                                }

                            }

                        }
                    }

                }

            }
        }

        protected override void Dispose(bool disposing)
        {
            // components holds the designer-created components and is disposed only on an explicit
            // dispose.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


    }
}
