/*
 * Lets a user copy one promotion condition, with its levels, basket of goods and prizes, into a
 * new condition, and save or load those levels and prizes as reusable templates keyed by financial
 * year and number. LoadData fills three shared DataTables for ConditionID. gridCondition is bound
 * to ConditionSource itself, while the basket and prize grids show detached per-condition or
 * per-level copies made by LoadBasket and LoadPrize, so every prize edit is written back into
 * PrizeSource and the copy is rebuilt. BtnSave packs the visible conditions, their prizes and the
 * basket into table-valued parameters for S_Ins_PromotionConditionCopy and reloads from the
 * returned id. The caller must set PromotionID, ConditionID and SupplierID before the form is
 * shown, because the Load event runs LoadData.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using ZenriRia.UC;

namespace ZenriRia.DistributionSystem.Commercial
{
    public class FrmPromotionEntryCopy : Form
    {
        private Telerik.WinControls.UI.RadGroupBox radGroupBox4;
        private System.Windows.Forms.SplitContainer splitContainer1;
        private Telerik.WinControls.UI.RadButton BtnClose;
        private Telerik.WinControls.UI.RadButton BtnSave;
        private System.Windows.Forms.SplitContainer splitContainer2;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private System.Windows.Forms.SplitContainer splitContainer3;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private Janus.Windows.GridEX.GridEX gridPrize;
        private Janus.Windows.GridEX.GridEX gridCondition;
        private System.Windows.Forms.Label lblPromotionDesc;
        private System.Windows.Forms.ToolTip toolTip1;
        private Telerik.WinControls.UI.RadButton BtnRet;
        public System.Windows.Forms.ContextMenuStrip contextMenuStrip2;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItemNewGoodCode;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItemDelGoodCode;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.Label LblNew;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItemNewGoodCodeWithDefualt;
        private System.Windows.Forms.SplitContainer SplitTemplete;
        private System.Windows.Forms.SplitContainer splitT2;
        private System.Windows.Forms.Label label2;
        private Janus.Windows.GridEX.EditControls.EditBox txtTYear;
        private System.Windows.Forms.Label label1;
        private Janus.Windows.GridEX.EditControls.EditBox txtTNo;
        private System.Windows.Forms.Label label4;
        private Janus.Windows.GridEX.EditControls.EditBox TxtTDesc;
        private System.Windows.Forms.GroupBox GrpAddTemplete;
        private Telerik.WinControls.UI.RadButton btnSaveTeplete;
        private Janus.Windows.GridEX.GridEX gridTemplete;

        /// <summary>
        /// All conditions of ConditionID as read by LoadData. gridCondition is bound to this table
        /// directly, so a delete in the grid changes it. LoadItemTempleteTo clears and refills it
        /// but keeps the columns from LoadData's query.
        /// </summary>
        private DataTable ConditionSource = new DataTable();
        /// <summary>
        /// Basket goods of ConditionID as read by LoadData. After DelItemFromBasket this field
        /// points to whatever table gridBasket is bound to, which may be the filtered copy from
        /// LoadBasket.
        /// </summary>
        private DataTable BasketSource = new DataTable();
        /// <summary>
        /// Prize details of ConditionID across every level, including the display-formatted
        /// PrizeQty and PrizePaymentDay text built by the query. The save and the template save
        /// read this table, while gridPrize only ever holds a per-level copy of it.
        /// </summary>
        private DataTable PrizeSource = new DataTable();
        /// <summary>
        /// Rows of one stored template, as read by LoadDataTemplete. btnSaveTeplete appends to it
        /// and sends it whole, and LoadItemTempleteTo reads it back. Until LoadDataTemplete runs it
        /// has no columns.
        /// </summary>
        private DataTable PrizeTempleteSource = new DataTable();

        private System.ComponentModel.IContainer components = null;

        private string GoodCodeDrag { get; set; }
        private string GoodNameDrag { get; set; }
        /// <summary>
        /// The condition that LoadData reads. After a successful save it is replaced by the id
        /// returned from the stored procedure, so the form then shows the new copy.
        /// </summary>
        public int ConditionID { get; set; }
        /// <summary>
        /// Copied into lblPromotionDesc on every LoadData.
        /// </summary>
        public string PromotionDesc { get; set; }
        public int PromotionID { get; set; }
        /// <summary>
        /// Narrows the product selector to t2.Capacity equal to this value, and "-1" or blank means
        /// no filter. It is read with Trim, so it must be non-null before any add.
        /// </summary>
        public string SupplierID { get; set; }
        public string SupplierName { get; set; }
        /// <summary>
        /// Only builds the controls. Data loads in the Load event, so the public properties can be
        /// set between construction and showing.
        /// </summary>
        public FrmPromotionEntryCopy()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Lets the user pick several products and appends them to BasketSource under the current
        /// ConditionID, with RegID -1 on each new row. Every picked good is checked first. If any
        /// one is already a prize in a live condition of this promotion, a message is shown and the
        /// whole selection is dropped, including goods that passed.
        /// </summary>
        private void AddItemToBasket()
        {
            FrmShowDataSelector frm = new FrmShowDataSelector();
            frm.MultiSelect = true;

            // "-1" or blank SupplierID shows every product. Otherwise the selector's query gets an
            // extra condition on t2.Capacity.
            if (SupplierID != "-1" && SupplierID.Trim() != "")
            {
                frm.StrWhere = " and t2.Capacity=" + SupplierID;
            }

            frm.TName = UCSelector.TableMainName.Product;
            frm.ShowDialog();

            if (frm.DT != null && frm.DT.Rows.Count != 0)
            {

                // The check loop finishes before the add loop starts, so a blocked good at any
                // position stops all adds.
                for (int i = 0; i < frm.DT.Rows.Count; i++)
                {
                    // Prize details are joined through their header to the condition level and the
                    // promotion header. A row comes back only for this GoodCode in this
                    // PromotionID when today (dbo.SDate of GETDATE) lies between StartDate and
                    // EndDate and the condition is not ConStatus 1. Quotes in the code are doubled
                    // before it is embedded.
                    string strdata = @"SELECT pc.LevelID 
				            FROM S_PromotionPrizeDetails pd 
				            LEFT OUTER JOIN S_PromotionPrizeHeader PH 
					            ON pd.PrizeID = PH.PrizeID 
				            LEFT OUTER JOIN S_PromotionConditions pc
					            ON PH.ConditionID = pc.ConditionID AND PH.LevelID = pc.LevelID
				            LEFT OUTER JOIN S_PromotionHeader PPH
					            ON pc.PromotionID = PPH.PromotionID 
				             LEFT OUTER join S_PromotionConditionBasket CB
					            ON PH.ConditionID = CB.ConditionID AND pd.GoodCode = CB.GoodCode 
				            WHERE pd.GoodCode = '" + frm.DT.Rows[i]["ID"].ToString().Trim().Replace("'", "''") + "' AND pc.PromotionID = " + PromotionID + @" 
				            AND dbo.SDate(GETDATE()) BETWEEN PPH.StartDate AND PPH.EndDate
                            and isnull(pc.ConStatus, 0) <> 1";


                    DataTable dt = Utility.DataAdapter(strdata);
                    if (dt.Rows.Count > 0)
                    {
                        MessageBox.Show("کالای فوق در این بخشنامه موجود و فعال است امکان کپی قبل از غیر فعال شدن وجود ندارد");
                        return;
                    }
                }

                for (int i = 0; i < frm.DT.Rows.Count; i++)
                {
                    // Deleted and Addedd hold the link text shown as clickable cells, and
                    // gridBasket_LinkClicked dispatches on those two column names.
                    DataRow dr = BasketSource.NewRow();
                    dr.BeginEdit();
                    dr["GoodCode"] = frm.DT.Rows[i]["ID"].ToString().Trim();
                    dr["GoodName"] = frm.DT.Rows[i]["Value"].ToString().Trim();
                    dr["ConditionID"] = ConditionID;
                    dr["Deleted"] = "حذف";
                    dr["Addedd"] = "اضافه";
                    dr["RegID"] = -1;
                    dr.EndEdit();

                    BasketSource.Rows.Add(dr);
                    // Committing after each add leaves the new rows Unchanged, so the DataTable
                    // keeps no pending changes.
                    BasketSource.AcceptChanges();
                }

                // Binds BasketSource itself rather than a filtered copy, so later deletes in the
                // grid act on this table.
                gridBasket.DataSource = BasketSource;
            }
        }

        /// <summary>
        /// Does the same pick-and-append as AddItemToBasket but without the active-prize check. It
        /// then writes the good of gridBasket's current row into every row of PrizeSource, across
        /// all levels, and refreshes gridPrize for the selected condition and level.
        /// </summary>
        private void AddItemToBasketWithSyncPrize()
        {
            FrmShowDataSelector frm = new FrmShowDataSelector();
            frm.MultiSelect = true;

            if (SupplierID != "-1" && SupplierID.Trim() != "")
            {
                frm.StrWhere = " and t2.Capacity=" + SupplierID;
            }

            frm.TName = UCSelector.TableMainName.Product;
            frm.ShowDialog();

            if (frm.DT != null && frm.DT.Rows.Count != 0)
            {

                for (int i = 0; i < frm.DT.Rows.Count; i++)
                {
                    DataRow dr = BasketSource.NewRow();
                    dr.BeginEdit();
                    dr["GoodCode"] = frm.DT.Rows[i]["ID"].ToString().Trim();
                    dr["GoodName"] = frm.DT.Rows[i]["Value"].ToString().Trim();
                    dr["ConditionID"] = ConditionID;
                    dr["Deleted"] = "حذف";
                    dr["Addedd"] = "اضافه";
                    dr["RegID"] = -1;
                    dr.EndEdit();

                    BasketSource.Rows.Add(dr);
                    BasketSource.AcceptChanges();
                }

                gridBasket.DataSource = BasketSource;

                //کالای ایجاد شده را بر می دارد و در جدول های قبل از آن قرار می دهد و دوباره فراخوانی می کند دیتاسورس گرید
                foreach (DataRow drs in PrizeSource.Rows)
                {
                    // Every prize row gets the same GoodCode and GoodName, read from whichever
                    // basket row is current after the rebind. With basket goods A and B and B
                    // current, every prize row of every level becomes B.
                    if (drs != null)
                    {
                        drs.BeginEdit();
                        drs["GoodCode"] = gridBasket.GetValue("GoodCode");
                        drs["GoodName"] = gridBasket.GetValue("GoodName");
                        drs.EndEdit();

                        PrizeSource.AcceptChanges();
                    }
                }

                gridPrize.DataSource = PrizeSource;

                // The level shown afterwards is taken from gridCondition's current row.
                LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
            }
        }

        /// <summary>
        /// Discards every unsaved change by reloading the conditions, prizes, basket and template
        /// list from the database for ConditionID.
        /// </summary>
        private void BtnRet_Click(object sender, EventArgs e)
        {
            LoadData();
        }

        /// <summary>
        /// Validates the grids, asks for confirmation, then calls S_Ins_PromotionConditionCopy with
        /// the conditions, prizes and basket as structured parameters. On success ConditionID
        /// becomes the returned id, the form reloads from it and LblNew shows the new number. On
        /// failure the old condition is reloaded and the procedure's error text is shown.
        /// </summary>
        private void BtnSave_Click(object sender, EventArgs e)
        {
            string s = "";
            int id = -1;
            string test = "";
            // An empty basket or an empty condition list stops the save before any database call.
            if (gridBasket.RowCount == 0)
            {
                MessageBox.Show("لیست کالاهای مشمول خالی است");
                return;
            }
            else if (gridCondition.RowCount == 0)
            {
                MessageBox.Show("لیست شروط دریافت جایزه خالی است");
                return;
            }
            else if (gridPrize.RowCount > 0)
            {
                // s collects a caption for each empty amount, quantity, percent or payment-day
                // cell, row after row, joined without a separator.
                GridEXRow[] rr = gridPrize.GetRows();
                foreach (GridEXRow dr in rr)
                {
                    if (dr.Cells["PrizeAmount"].Value.ToString() == "")
                        s = s + "ریال ثابت";
                    if (dr.Cells["PrizeAmountSupplier"].Value.ToString() == "")
                        s = s + "ریال ثابت (توافق)";
                    if (dr.Cells["PrizeQty"].Value.ToString() == "")
                        s = s + "تعداد ثابت";
                    if (dr.Cells["PrizeQtySupplier"].Value.ToString() == "")
                        s = s + "تعداد ثابت (توافق)";
                    if (dr.Cells["PrizePercent"].Value.ToString() == "")
                        s = s + "درصدی";
                    if (dr.Cells["PrizePercentSupplier"].Value.ToString() == "")
                        s = s + "درصدی (توافق)";
                    if (dr.Cells["PrizePaymentDay"].Value.ToString() == "")
                        s = s + "مدت بازپرداخت";
                    if (dr.Cells["PrizePaymentDaySupplier"].Value.ToString() == "")
                        s = s + "مدت بازپرداخت (توافق)";
                }
            }
            // The goods cross-check below runs only when no prize cell was found empty.
            if (s == "")
            {
                //ضد اشتباه
                string sErrorPickGoodCodeInPrize = "";
                GridEXRow[] drPrize = gridPrize.GetRows();
                foreach (GridEXRow dr in drPrize)
                {
                    GridEXRow[] drBasket = gridBasket.GetRows();
                    foreach (GridEXRow drb in drBasket)
                    {
                        bool condition=false;
                        // Header, group and total rows are skipped on both sides.
                        if (dr.RowType == RowType.Record && drb.RowType == RowType.Record)
                        {
                            // A prize without a good never counts. Only prize types 1 and 4 are
                            // compared against the basket.
                            if (dr.Cells["GoodCode"].Value.ToString().Trim() == "")
                                condition = false;
                            else
                                condition = (dr.Cells["PrizeType"].Value.ToString()) == "4" ||
                                            (dr.Cells["PrizeType"].Value.ToString()) == "1";


                            if (condition)
                            {
                                // The code is appended once for each basket row holding a
                                // different good. Prize good A against basket A and B appends A
                                // once; against basket B and C it appends A twice.
                                if (dr.Cells["GoodCode"].Value.ToString() !=
                                    drb.Cells["GoodCode"].Value.ToString())
                                    sErrorPickGoodCodeInPrize = sErrorPickGoodCodeInPrize + dr.Cells["GoodCode"].Value.ToString();

                            }
                        }
                    }
                }
                // Any collected code aborts the save with one message listing them all.
                if (sErrorPickGoodCodeInPrize != "")
                {
                    MessageBox.Show("کالاهای " + sErrorPickGoodCodeInPrize + " سبد و کالای جایزه همخوانی ندارد اصلاح گردد");
                    return;
                }
            }
            // Any answer other than No goes on to the save.
            if (MessageBox.Show("آیا برای ثبت مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.No)
            {

                // The buttons stay disabled while the procedure runs and are re-enabled on both
                // result branches.
                this.Cursor = Cursors.WaitCursor;
                BtnClose.Enabled = false;
                BtnRet.Enabled = false;
                BtnSave.Enabled = false;

                // Columns and types are built to line up with the table types named on the
                // parameters below. A DataTable sent as a structured parameter is matched by
                // column position, so reordering columns here changes what the procedure receives.
                DataTable dtPromotioncondition = new DataTable();

                dtPromotioncondition.Columns.Add("PromotionID", typeof(int));
                dtPromotioncondition.Columns.Add("ConditionID", typeof(int));
                dtPromotioncondition.Columns.Add("LevelID", typeof(short));
                dtPromotioncondition.Columns.Add("ConditionType", typeof(short));
                dtPromotioncondition.Columns.Add("Amount", typeof(long));
                dtPromotioncondition.Columns.Add("CalculateID", typeof(short));
                dtPromotioncondition.Columns.Add("RatioID", typeof(short));
                dtPromotioncondition.Columns.Add("ConSelective", typeof(short));
                dtPromotioncondition.Columns.Add("ConStatus", typeof(short));
                dtPromotioncondition.Columns.Add("ConStatusDateExec", typeof(string));
                dtPromotioncondition.Columns.Add("ConStatusLog", typeof(string));


                DataTable dtPrize = new DataTable();

                dtPrize.Columns.Add("GoodCode", typeof(string));
                dtPrize.Columns.Add("PrizeAmount", typeof(decimal));
                dtPrize.Columns.Add("PrizeAmountSupplier", typeof(decimal));
                dtPrize.Columns.Add("PrizeQty", typeof(float));
                dtPrize.Columns.Add("PrizeQtySupplier", typeof(float));
                dtPrize.Columns.Add("PrizePercent", typeof(float));
                dtPrize.Columns.Add("PrizePercentSupplier", typeof(float));
                dtPrize.Columns.Add("PrizePaymentDay", typeof(decimal));
                dtPrize.Columns.Add("PrizePaymentDaySupplier", typeof(decimal));
                dtPrize.Columns.Add("PrizePaymentType", typeof(int));
                dtPrize.Columns.Add("PrizeQtyType", typeof(int));
                dtPrize.Columns.Add("PrizeType", typeof(short));
                dtPrize.Columns.Add("LevelID", typeof(short));


                // Only conditions still in the grid are sent, so prize rows of a level deleted
                // from gridCondition are left out as well.
                GridEXRow[] GridConditions = gridCondition.GetRows();
                for (int j = 0; j < GridConditions.Length; j++)
                {
                    var cd = GridConditions[j];
                    if (cd != null)
                    {
                        DataRow tmpCondition = dtPromotioncondition.NewRow();
                        tmpCondition.BeginEdit();
                        // String cell values are converted to each column's type when assigned, so
                        // a cell that does not convert throws here.
                        tmpCondition["PromotionID"] = cd.Cells["PromotionID"].Value.ToString();
                        tmpCondition["ConditionID"] = cd.Cells["ConditionID"].Value.ToString();
                        tmpCondition["LevelID"] = cd.Cells["LevelID"].Value.ToString();
                        tmpCondition["ConditionType"] = cd.Cells["ConditionType"].Value.ToString();
                        tmpCondition["Amount"] = cd.Cells["Amount"].Value.ToString();
                        tmpCondition["CalculateID"] = cd.Cells["CalculateID"].Value.ToString();
                        tmpCondition["RatioID"] = cd.Cells["RatioID"].Value.ToString();
                        tmpCondition["ConSelective"] = cd.Cells["ConSelective"].Value.ToString();
                        // The status fields start empty for the new copy.
                        tmpCondition["ConStatus"] = DBNull.Value;
                        tmpCondition["ConStatusDateExec"] = DBNull.Value;
                        tmpCondition["ConStatusLog"] = DBNull.Value;
                        tmpCondition.EndEdit();

                        dtPromotioncondition.Rows.Add(tmpCondition);
                        dtPromotioncondition.AcceptChanges();
                    }

                    //جایزه
                    GridEXRow[] GridPrizes = gridPrize.GetRows();
                    for (int i = 0; i < GridPrizes.Length; i++)
                    {
                        var item = GridPrizes[i];
                        if (item != null)
                        {
                            // Prize rows are taken from PrizeSource filtered by the condition's
                            // LevelID, not from the grid rows, so hidden levels are saved too; the
                            // enclosing loop stops after the first visible prize row, so each
                            // matching row is added once.
                            DataRow[] rowsPirze = PrizeSource.Select("LevelID = " + cd.Cells["LevelID"].Value);
                            foreach (DataRow row in rowsPirze)
                            {
                                DataRow tmpPrize = dtPrize.NewRow();
                                tmpPrize.BeginEdit();
                                tmpPrize["GoodCode"] = row["GoodCode"].ToString();
                                tmpPrize["PrizeAmount"] = row["PrizeAmount"].ToString();
                                tmpPrize["PrizeAmountSupplier"] = row["PrizeAmountSupplier"].ToString();
                                tmpPrize["PrizeQty"] = row["PrizeQtySupplier"].ToString();
                                tmpPrize["PrizeQtySupplier"] = row["PrizeQtySupplier"].ToString();
                                tmpPrize["PrizePercent"] = row["PrizePercent"].ToString();
                                tmpPrize["PrizePercentSupplier"] = row["PrizePercentSupplier"].ToString();
                                tmpPrize["PrizePaymentDay"] = row["PrizePaymentDaySupplier"].ToString();
                                tmpPrize["PrizePaymentDaySupplier"] = row["PrizePaymentDaySupplier"].ToString();
                                tmpPrize["PrizePaymentType"] = row["PrizePaymentType"].ToString();
                                tmpPrize["PrizeQtyType"] = row["PrizeQtyType"].ToString();
                                tmpPrize["PrizeType"] = row["PrizeType"].ToString();
                                tmpPrize["LevelID"] = row["LevelID"].ToString();
                                tmpPrize.EndEdit();

                                dtPrize.Rows.Add(tmpPrize);
                            }
                            dtPrize.AcceptChanges();
                            break;
                        }
                    }

                }

                // The basket is sent as ID and Value pairs. ID is an int column, so each GoodCode
                // must be numeric.
                DataTable dtBasket = new DataTable();
                dtBasket.Columns.Add("ID", typeof(int));
                dtBasket.Columns.Add("Value", typeof(string));



                GridEXRow[] GridBaskets = gridBasket.GetRows();
                for (int i = 0; i < GridBaskets.Length; i++)
                {
                    var item = GridBaskets[i];

                    DataRow tmpBasket = dtBasket.NewRow();
                    tmpBasket.BeginEdit();
                    tmpBasket["ID"] = item.Cells["GoodCode"].Value;//id
                    tmpBasket["Value"] = item.Cells["GoodName"].Value.ToString().Trim();
                    tmpBasket.EndEdit();

                    dtBasket.Rows.Add(tmpBasket);

                }
                dtBasket.AcceptChanges();

                // Seven parameters: PromotionID in, ConditionID out with the new condition id,
                // three structured inputs, then @OK and @ErrorMessage out.
                SqlParameter[] Param = new SqlParameter[7];
                for (int i = 0; i < Param.Length; i++)
                {
                    Param[i] = new SqlParameter();
                }
                Param[0].Value = (object)PromotionID; //prmPRomition
                Param[0].ParameterName = "@PromotionID";
                Param[0].SqlDbType = SqlDbType.Int;

                Param[1].Value = (object)ConditionID; //prmCondition
                Param[1].ParameterName = "@ConditionID";
                Param[1].SqlDbType = SqlDbType.Int;
                // As an output parameter, ConditionID is read back after the call, not used to
                // pick the source condition.
                Param[1].Direction = ParameterDirection.Output;

                Param[2].Value = dtPromotioncondition; //prmCondition
                Param[2].ParameterName = "@dtPromotionConditions";
                Param[2].SqlDbType = SqlDbType.Structured;
                Param[2].TypeName = "dbo.PromotionConditions";
                Param[2].Direction = ParameterDirection.Input;

                Param[3].Value = dtBasket; //prmBasket
                Param[3].ParameterName = "@dtProdBasket";
                Param[3].SqlDbType = SqlDbType.Structured;
                Param[3].TypeName = "dbo.ProductTableValue";
                Param[3].Direction = ParameterDirection.Input;

                Param[4].Value = dtPrize; //prmPrize
                Param[4].ParameterName = "@dtPrize";
                Param[4].SqlDbType = SqlDbType.Structured;
                Param[4].TypeName = "dbo.PromotionPrizeCopy";
                Param[4].Direction = ParameterDirection.Input;

                Param[5].Value = 0;
                Param[5].ParameterName = "@OK";
                Param[5].SqlDbType = SqlDbType.Int;
                Param[5].Direction = ParameterDirection.Output;

                Param[6].Value = 0;
                Param[6].ParameterName = "@ErrorMessage";
                Param[6].SqlDbType = SqlDbType.NVarChar;
                Param[6].Direction = ParameterDirection.Output;
                // The error text is read back up to 500 characters.
                Param[6].Size = 500;

                // Runs on the shared Utility.cnn connection.
                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure,
                    "S_Ins_PromotionConditionCopy", Param);

                // An @OK value other than 0 counts as success.
                if (int.Parse(Param[5].Value.ToString()) != 0)
                {
                    // The returned id is unboxed straight to int and replaces ConditionID before
                    // LoadData, so the reload reads the copy.
                    id = (int)Param[1].Value;
                    ConditionID = id;
                    LoadData();
                    LblNew.Visible = true;
                    LblNew.Text = ("با شماره " + id.ToString() + " کپی شد.");
                    this.Cursor = Cursors.Default;
                    this.BtnClose.Enabled = true;
                    this.BtnRet.Enabled = true;
                    this.BtnSave.Enabled = true;

                }
                else
                {
                    // Reloading before the message also discards the edits made in the form.
                    LoadData();
                    this.Cursor = Cursors.Default;
                    this.BtnClose.Enabled = true;
                    this.BtnRet.Enabled = true;
                    this.BtnSave.Enabled = true;

                    test = "خطا در ثبت شرایط ! ";
                    test += Param[6].Value.ToString();
                    MessageBox.Show(test);
                }
            }
        }

        /// <summary>
        /// Deletes the current record from the table the grid is bound to and commits the delete.
        /// BasketSource is then pointed at that table, which after LoadBasket is the filtered copy
        /// rather than the table LoadData read.
        /// </summary>
        private void DelItemFromBasket()
        {
            var cr = gridBasket.CurrentRow;

            if (cr != null && cr.RowType == RowType.Record)
            {
                cr.BeginEdit();
                cr.Delete();
                cr.EndEdit();
            }

            // The cast requires the grid's DataSource to be a DataTable, and it always is in this
            // form.
            BasketSource = (DataTable)gridBasket.DataSource;
            BasketSource.AcceptChanges();
        }

        /// <summary>
        /// All data is read once when the form opens. BtnRet and each save read it again.
        /// </summary>
        private void FrmPromotionEntryCopy_Load(object sender, EventArgs e)
        {
            LoadData();
        }

        /// <summary>
        /// Handles the basket's link cells: Deleted removes the current good and Addedd opens the
        /// selector. A click on a header, a group row or an empty grid does nothing.
        /// </summary>
        private void gridBasket_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column != null)
            {
                if (gridBasket.RowCount > 0)
                {
                    if (gridBasket.CurrentRow != null)
                    {
                        if (gridBasket.CurrentRow.RowType == RowType.Record)
                        {
                            if (e.Column.DataMember == "Deleted" && gridBasket.RowCount >= 1)
                            {
                                DelItemFromBasket();
                            }
                            else if (e.Column.DataMember == "Addedd")
                            {
                                AddItemToBasket();
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// A double-click anywhere on the basket copies the current good into the selected prize
        /// row.
        /// </summary>
        private void gridBasket_MouseDoubleClick(object sender, MouseEventArgs e)
        {
            SyncBasketWithPrize();
        }

        /// <summary>
        /// Selecting a condition shows its basket and the prizes of its level.
        /// </summary>
        private void gridCondition_Click(object sender, EventArgs e)
        {
            if (gridCondition.RowCount > 0)
            {
                if (gridCondition.CurrentRow != null)
                {
                    if (gridCondition.CurrentRow.RowType == RowType.Record)
                    {
                        LoadBasket(gridCondition.GetValue("ConditionID").ToString());
                        LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
                    }
                }
            }
        }

        /// <summary>
        /// Any link cell of a condition record deletes that row from ConditionSource, since the
        /// grid is bound to it, and the column is not checked. Prize rows of that level stay in
        /// PrizeSource, but BtnSave takes prizes only for levels still in the grid.
        /// </summary>
        private void gridCondition_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (gridCondition.RowCount > 0)
            {
                if (gridCondition.CurrentRow != null)
                {
                    if (gridCondition.CurrentRow.RowType == RowType.Record)
                    {
                        var cr = gridCondition.CurrentRow;

                        if (cr != null && cr.RowType == RowType.Record)
                        {
                            cr.BeginEdit();
                            cr.Delete();
                            cr.EndEdit();
                        }
                        ConditionSource = (DataTable)gridCondition.DataSource;
                        ConditionSource.AcceptChanges();
                    }
                }
            }
        }


        /// <summary>
        /// Copies the eight amount, quantity, percent and payment-day fields of the edited prize
        /// row back into PrizeSource, then rebinds gridPrize to a fresh copy of the level. An edit
        /// to any other column only triggers the rebind.
        /// </summary>
        private void gridPrize_CellUpdated(object sender, ColumnActionEventArgs e)
        {
            if (gridPrize.RowCount > 0)
            {
                if (gridPrize.CurrentRow != null)
                {
                    if (gridPrize.CurrentRow.RowType == RowType.Record)
                    {
                        if (e.Column.DataMember == "PrizeAmount" || e.Column.DataMember == "PrizeAmountSupplier" ||
                            e.Column.DataMember == "PrizeQty" || e.Column.DataMember == "PrizeQtySupplier" ||
                            e.Column.DataMember == "PrizePercent" || e.Column.DataMember == "PrizePercentSupplier" ||
                            e.Column.DataMember == "PrizePaymentDay" || e.Column.DataMember == "PrizePaymentDaySupplier")
                        {
                            // The row is found by PrizeDetailID, GoodCode and LevelID together; a
                            // null PrizeDetailID matches template prizes. Indexing [0] throws when
                            // nothing matches, so the null check after it never sees an empty
                            // result.
                            DataRow dr = PrizeSource.Select(PrizeRowFilter(gridPrize.CurrentRow))[0];

                            if (dr == null)
                            {
                                return;
                            }
                            dr.BeginEdit();
                            dr["PrizeAmount"] = gridPrize.GetValue("PrizeAmount");
                            dr["PrizeAmountSupplier"] = gridPrize.GetValue("PrizeAmountSupplier");
                            dr["PrizeQty"] = gridPrize.GetValue("PrizeQty");
                            dr["PrizeQtySupplier"] = gridPrize.GetValue("PrizeQtySupplier");
                            dr["PrizePercent"] = gridPrize.GetValue("PrizePercent");
                            dr["PrizePercentSupplier"] = gridPrize.GetValue("PrizePercentSupplier");
                            dr["PrizePaymentDay"] = gridPrize.GetValue("PrizePaymentDay");
                            dr["PrizePaymentDaySupplier"] = gridPrize.GetValue("PrizePaymentDaySupplier");
                            dr.EndEdit();

                            PrizeSource.AcceptChanges();
                        }

                        // Binding PrizeSource and then calling LoadPrize replaces it with the
                        // filtered copy, so the edited values show from the source table.
                        gridPrize.DataSource = PrizeSource;
                        LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
                    }
                }
            }
        }

        /// <summary>
        /// Builds a DataTable.Select expression that identifies one prize row. PrizeDetailID 57,
        /// good 1020 and level 2 give "PrizeDetailID =57 And GoodCode ='1020' And LevelID = 2".
        /// LevelID is inserted unquoted, so it must be numeric.
        /// </summary>
        private string PrizeRowFilter(GridEXRow row)
        {
            object id = row.Cells["PrizeDetailID"].Value;
            string idFilter = (id == null || id == DBNull.Value) ? "PrizeDetailID IS NULL" : "PrizeDetailID =" + id.ToString();
            return idFilter + " And GoodCode ='" + row.Cells["GoodCode"].Value + "' And LevelID = " + row.Cells["LevelID"].Value;
        }

        /// <summary>
        /// Handles the prize link cells: Deleted removes the row from the level copy and writes
        /// that copy back into PrizeSource, and GoodCode opens the product selector and replaces
        /// the row's good.
        /// </summary>
        private void gridPrize_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (gridPrize.RowCount > 0)
            {
                if (gridPrize.CurrentRow != null)
                {
                    if (gridPrize.CurrentRow.RowType == RowType.Record)
                    {
                        if (e.Column.DataMember == "Deleted")
                        {
                            var cr = gridPrize.CurrentRow;

                            if (cr != null && cr.RowType == RowType.Record)
                            {
                                cr.BeginEdit();
                                cr.Delete();
                                cr.EndEdit();
                            }

                            // The selected level's prizes in PrizeSource are replaced by the rows
                            // left in the copy made by LoadPrize; other levels are kept.
                            DataTable dtLevel = (DataTable)gridPrize.DataSource;
                            dtLevel.AcceptChanges();
                            foreach (DataRow old in PrizeSource.Select("ConditionID = " + gridCondition.GetValue("ConditionID") + " and  LevelID = " + gridCondition.GetValue("LevelID")))
                                old.Delete();
                            PrizeSource.AcceptChanges();
                            PrizeSource.Merge(dtLevel);
                        }
                        else if (e.Column.DataMember == "GoodCode")
                        {
                            FrmShowDataSelector frm = new FrmShowDataSelector();
                            frm.MultiSelect = true;
                            if (SupplierID != "-1" && SupplierID.Trim() != "")
                            {
                                frm.StrWhere = " and t2.Capacity=" + SupplierID;
                            }

                            frm.TName = UCSelector.TableMainName.Product;
                            frm.ShowDialog();

                            if (frm.DT != null && frm.DT.Rows.Count != 0)
                            {
                                // Every good picked in the selector overwrites the same prize
                                // row, so with several picks only the last one stays; the row is
                                // looked up once, before its GoodCode changes.
                                DataRow dr = PrizeSource.Select(PrizeRowFilter(gridPrize.CurrentRow))[0];
                                for (int i = 0; i < frm.DT.Rows.Count; i++)
                                {

                                    if (dr != null)
                                    {
                                        dr.BeginEdit();
                                        dr["GoodCode"] = frm.DT.Rows[i]["ID"].ToString().Trim();
                                        dr["GoodName"] = frm.DT.Rows[i]["Value"].ToString().Trim();
                                        dr.EndEdit();

                                        PrizeSource.AcceptChanges();
                                    }
                                    else
                                    {
                                        return;
                                    }
                                }
                                // Rebinding and then calling LoadPrize rebuilds the level copy so
                                // the new good shows.
                                gridPrize.DataSource = PrizeSource;
                                LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
                            }
                            else
                            {
                                return;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Shows the basket rows of one condition as a detached copy. CopyToDataTable throws when
        /// nothing matches, and an empty BasketSource leaves the previous grid data in place.
        /// </summary>
        private void LoadBasket(string ConditionID)
        {
            if (BasketSource != null)
            {
                if (BasketSource.Rows.Count > 0)
                {
                    gridBasket.DataSource = BasketSource.Select("ConditionID =" + ConditionID).CopyToDataTable();
                }
            }
        }

        /// <summary>
        /// Clears the three grids, then reads the conditions of PromotionID and ConditionID that
        /// are not ConStatus 1, ordered by level, along with the prize rows and the CatCode 11
        /// basket goods of ConditionID. The prize query turns PrizeQty into the number plus a label
        /// ('0' when zero) and PrizePaymentDay into days plus a payment-type text, which is why the
        /// template save strips them back to digits.
        /// </summary>
        private void LoadData()
        {
            gridBasket.DataSource = null;
            gridPrize.DataSource = null;
            gridCondition.DataSource = null;

            lblPromotionDesc.Text = PromotionDesc;
            LblNew.Visible = false;

            //گرید شرایط
            string str = @"SELECT  N'حذف' Deleted, SPC.PromotionID, SPC.ConditionID, SPC.LevelID, SPC.ConditionType,SPC.ConSelective,
(case SPC.ConditionType when 1 then N'تعدادی' when 2 then N'ریالی' else '' end) AS ConditionTypeDesc,SPC.Amount, SPC.CalculateID,
case when isnull(ConStatusLog,'')=''
then (case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end) else
(case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end) END + ' ' +
(CASE SPH.PrizeType WHEN 1 THEN N'خطی' WHEN 2 THEN N'انتخابی <یا>' WHEN 3 THEN N'انتخابی <سبد کالا>' WHEN 4 THEN N'انتخابی <پلکانی>' ELSE '' end)  + ISNULL( ' (' + ConStatusLog + ') ','') AS CalculateDesc,
SPC.RatioID,
(case SPC.RatioID when 1 then N'هر' when 2 then N'ثابت' else '' end) AS RatioIDDesc,isnull(SPC.ConStatus,0) AS ConStatus
      FROM S_PromotionConditions SPC LEFT OUTER JOIN S_PromotionPrizeHeader SPH ON SPC.ConditionID = SPH.ConditionID AND SPC.LevelID = SPH.LevelID 
WHERE    (ISNULL(ConStatus,0) <> 1) And  (SPC.PromotionID = " + PromotionID + ") And (SPC.ConditionID = " + ConditionID + ")  ORDER BY PromotionID,SPC.ConditionID,SPC.LevelID";

            // The ConditionType, CalculateID and RatioID codes are turned into description columns
            // in SQL, and CalculateDesc also appends the header's prize type and any ConStatusLog
            // text.
            ConditionSource = Utility.DataAdapter(str);


            //گرید حوایز اعطایی
            str = @"SELECT    N'حذف' Deleted,     h.ConditionID, h.PrizeID, h.PrizeType,h.LevelID,PrizePaymentType,PrizeQtyType,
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
WHERE        (  ConditionID = " + ConditionID + " )  ";

            PrizeSource = Utility.DataAdapter(str);

            //گرید سبد کالا
            str = @"SELECT     N'حذف' Deleted, N'اضافه' Addedd ,  b.ConditionID, b.RegID, b.GoodCode, b.Amount, p.GoodName, p.CatCode
FROM            S_PromotionConditionBasket AS b INNER JOIN
                         Good AS p ON b.GoodCode = p.GoodCode
WHERE        (p.CatCode = 11) AND ( ConditionID = " + ConditionID + ") ";

            BasketSource = Utility.DataAdapter(str);

            //نتیجه گیری
            gridCondition.DataSource = ConditionSource;

            //جهت سهولت انتخاب اولین شرط
            if (gridCondition.RowCount > 0)
            {
                if (gridCondition.CurrentRow != null)
                {
                    if (gridCondition.CurrentRow.RowType == RowType.Record)
                    {
                        LoadBasket(gridCondition.GetValue("ConditionID").ToString());
                        LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
                    }
                }
            }
            // The template list and its entry boxes are reset on every reload, including after
            // each save.
            LoadDataTempleteGrid();
        }

        /// <summary>
        /// Reads every stored row of the template with this year and number. No goes through
        /// TryParse, so text that is not an integer becomes 0. The result replaces
        /// PrizeTempleteSource and also sets its columns.
        /// </summary>
        private void LoadDataTemplete(string Year, string No)
        {
            int number;
            int.TryParse(No, out number);
            PrizeTempleteSource = null;
            PrizeTempleteSource = Utility.DataAdapter(string.Format(@"SELECT FinancYear, TNumber, TDesc, LevelID, ConditionType, Amount, CalculateID, RatioID, ConSelective, PrizeAmount, PrizeAmountSupplier, PrizeQty, PrizeQtySupplier, PrizePercent, PrizePercentSupplier, PrizePaymentDay, PrizePaymentDaySupplier, PrizePaymentType, PrizeDefault, PrizeQtyType, PrizeType  From  S_PromotionPrizeDetailsTemplete P Where FinancYear='{0}'  And TNumber = {1}",
                Year.Replace("'", "''"), number));
        }
        /// <summary>
        /// Resets the entry boxes and fills the year from the current financial year. Templates are
        /// listed by distinct year, number and description with Deleted and Addedd link columns, so
        /// a template stored with two descriptions is listed twice.
        /// </summary>
        private void LoadDataTempleteGrid()
        {
            gridTemplete.DataSource = null;
            txtTYear.Text = JMPUB.Pub1.objYear.Financyear;
            TxtTDesc.Text = "";
            txtTNo.Text = "";
            //گرید ليست قالب كلي
            string str = string.Format(@"SELECT Distinct   N'حذف' Deleted,N'لود' Addedd,T.FinancYear,T.TNumber,T.TDesc FROM S_PromotionPrizeDetailsTemplete T ORDER BY T.TNumber ", "");
            gridTemplete.DataSource = Utility.DataAdapter(@"" + str + ""); 
        }

        /// <summary>
        /// Binds gridPrize to a copy of the PrizeSource rows for one condition and level, or to
        /// nothing when none match. An empty PrizeSource leaves the grid unchanged. Because the
        /// grid holds a copy, each handler that edits prizes writes into PrizeSource and calls this
        /// again.
        /// </summary>
        private void LoadPrize(string ConditionID, string LevelID)
        {
            if (PrizeSource != null)
            {
                if (PrizeSource.Rows.Count > 0)
                {
                    DataRow[] rw = PrizeSource.Select("ConditionID = " + ConditionID + " and  LevelID = " + LevelID);
                    if (rw.Length == 0)
                        gridPrize.DataSource = null;
                    else
                        gridPrize.DataSource = rw.CopyToDataTable();
                }
            }
        }

        /// <summary>
        /// Closes after a confirmation; this handler is wired to BtnClose.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("آیا برای خروج مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.No)
            {
                this.Close();
            }
        }

        /// <summary>
        /// Returns at once when no prize row is selected. gridCondition is consulted only for the
        /// refresh afterwards.
        /// </summary>
        private void SyncBasketWithPrize()
        {
            //کالای ایجاد شده را بر می دارد و در جدول های قبل از آن قرار می دهد و دوباره فراخوانی می کند دیتاسورس گرید

            if (gridPrize.CurrentRow == null)
                return;

            // Double-clicking a basket row copies its good into the prize row selected in
            // gridPrize, matched by PrizeDetailID, GoodCode and LevelID.
            DataRow dr = PrizeSource.Select(PrizeRowFilter(gridPrize.CurrentRow))[0];

            if (dr != null)
            {
                dr.BeginEdit();
                dr["GoodCode"] = gridBasket.GetValue("GoodCode");
                dr["GoodName"] = gridBasket.GetValue("GoodName");
                dr.EndEdit();

                PrizeSource.AcceptChanges();

                gridPrize.DataSource = PrizeSource;

                if (gridCondition.GetValue("ConditionID") != null)
                    LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
            }
        }


        /// <summary>
        /// The menu delete acts only when a basket record is current.
        /// </summary>
        private void toolStripMenuItemDelGoodCode_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        DelItemFromBasket();
                    }
                }
            }
        }

        /// <summary>
        /// Plain add, with the active-prize check.
        /// </summary>
        private void toolStripMenuItemNewGoodCode_Click(object sender, EventArgs e)
        {
            AddItemToBasket();
        }

        /// <summary>
        /// Add that also writes the current basket good into every prize row.
        /// </summary>
        private void toolStripMenuItemNewGoodCodeWithDefualt_Click(object sender, EventArgs e)
        {
            AddItemToBasketWithSyncPrize();
        }
        /// <summary>
        /// Saves the levels and prizes of the conditions listed in gridCondition as a template with
        /// this year, number and title through S_Ins_PromotionPrizeTemplete, then refreshes the
        /// template list.
        /// </summary>
        private void btnSaveTeplete_Click(object sender, EventArgs e)
        {
            string str = "";
            // The title and the number are required; focus goes to the number box.
            if (TxtTDesc.Text.Trim() == "")
            {
                MessageBox.Show("عنوان مشخص گردد");
                txtTNo.Focus();

            }
            else if (txtTNo.Text.Trim() == "")
            {
                MessageBox.Show("شماره مشخص گردد");
                txtTNo.Focus();
            }
            else
            {
                // Loading the existing template first gives PrizeTempleteSource its columns. Rows
                // already stored under that year and number stay in the table and are sent
                // together with the new ones.
                if (txtTNo.Text.Trim() != "")
                {
                    LoadDataTemplete(txtTYear.Text, txtTNo.Text);
                }
                GridEXRow[] RowsGridCondition = gridCondition.GetRows();
                int j = 0;
                while (j < RowsGridCondition.Length)
                {
                    var grdCond = RowsGridCondition[j];
                    if (grdCond != null)
                    {
                        //جایزه
                        DataRow[] GridPrizes = PrizeSource.Select("ConditionID = " + grdCond.Cells["ConditionID"].Value + " and  LevelID = " + grdCond.Cells["LevelID"].Value);
                        // Prizes come from PrizeSource by each condition's ConditionID and
                        // LevelID, so every prize of every listed level is written, not only the
                        // level shown.
                        for (int i = 0; i < GridPrizes.Length; i++)
                        {
                            DataRow item = GridPrizes[i];
                            // NewRow needs the columns of a template query, so LoadDataTemplete
                            // must have run before.
                            DataRow drTemplete = PrizeTempleteSource.NewRow();

                            drTemplete.BeginEdit();
                            // The year, number and title come from the entry boxes, not from the
                            // conditions.
                            drTemplete["FinancYear"] = txtTYear.Text.Trim();
                            drTemplete["TNumber"] = txtTNo.Text.ToString().Trim();
                            drTemplete["TDesc"] = TxtTDesc.Text.ToString().Trim();
                            drTemplete["LevelID"] = grdCond.Cells["LevelID"].Value.ToString();
                            drTemplete["ConditionType"] = grdCond.Cells["ConditionType"].Value.ToString();
                            drTemplete["Amount"] = grdCond.Cells["Amount"].Value.ToString();
                            drTemplete["CalculateID"] = grdCond.Cells["CalculateID"].Value.ToString();
                            drTemplete["RatioID"] = grdCond.Cells["RatioID"].Value.ToString();
                            drTemplete["ConSelective"] = grdCond.Cells["ConSelective"].Value.ToString();



                            drTemplete["PrizeAmount"] = item["PrizeAmount"];
                            drTemplete["PrizeAmountSupplier"] = item["PrizeAmountSupplier"];
                            // Keeps only the first run of digits from the display text: "12
                            // (label)" gives "12", "0" stays "0", and "2.5 (label)" gives "2".
                            drTemplete["PrizeQty"] = Regex.Match(item["PrizeQty"].ToString(), @"\d+").Value;
                            drTemplete["PrizeQtySupplier"] = item["PrizeQtySupplier"];
                            drTemplete["PrizePercent"] = item["PrizePercent"];
                            drTemplete["PrizePercentSupplier"] = item["PrizePercentSupplier"];
                            // The text is used when it is all digits. Otherwise, as with "30"
                            // followed by a payment-type label, the value falls back to
                            // PrizePaymentDaySupplier.
                            drTemplete["PrizePaymentDay"] = Regex.Match(item["PrizePaymentDay"].ToString(), @"\d+").Value == item["PrizePaymentDay"].ToString() ? item["PrizePaymentDay"].ToString() : item["PrizePaymentDaySupplier"];
                            drTemplete["PrizePaymentDaySupplier"] = item["PrizePaymentDaySupplier"];
                            drTemplete["PrizePaymentType"] = item["PrizePaymentType"];
                            // Saved template rows are never marked as the default.
                            drTemplete["PrizeDefault"] = 0;
                            drTemplete["PrizeQtyType"] = item["PrizeQtyType"];
                            drTemplete["PrizeType"] = item["PrizeType"];
                            drTemplete.EndEdit();

                            PrizeTempleteSource.Rows.Add(drTemplete);
                        }
                        PrizeTempleteSource.AcceptChanges();
                    }
                    j++;
                }




                // The whole form body is disabled during the call and re-enabled on both the
                // success and the error path.
                this.Cursor = Cursors.WaitCursor;
                splitContainer1.Enabled = false;

                try
                {
                    // @Ok and @ErrorMessage are in-out, and an @Ok of 0 means failure. The number
                    // text is sent as Int, so the number box must hold an integer.
                    SqlParameter[] Paramm = new SqlParameter[6];
                    for (int i = 0; i < Paramm.Length; i++)
                    {
                        Paramm[i] = new SqlParameter();
                    }
                    Paramm[0].Value = PrizeTempleteSource; //prmBasket
                    Paramm[0].ParameterName = "@dtPrizeTemplte";
                    Paramm[0].SqlDbType = SqlDbType.Structured;
                    Paramm[0].TypeName = "PromotionPrizeTemplete";
                    Paramm[0].Direction = ParameterDirection.Input;

                    Paramm[1].Value = txtTYear.Text.Trim();
                    Paramm[1].ParameterName = "@FinancYear";
                    Paramm[1].SqlDbType = SqlDbType.Char;

                    Paramm[2].Value = txtTNo.Text.Trim();
                    Paramm[2].ParameterName = "@TNumber";
                    Paramm[2].SqlDbType = SqlDbType.Int;

                    Paramm[3].Value = TxtTDesc.Text.Trim();
                    Paramm[3].ParameterName = "@TDesc";
                    Paramm[3].SqlDbType = SqlDbType.VarChar;

                    Paramm[4].Value = 0;
                    Paramm[4].ParameterName = "@Ok";
                    Paramm[4].SqlDbType = SqlDbType.Int;
                    Paramm[4].Direction = ParameterDirection.InputOutput;

                    Paramm[5].Value = "";
                    Paramm[5].ParameterName = "@ErrorMessage";
                    Paramm[5].SqlDbType = SqlDbType.VarChar;
                    Paramm[5].Direction = ParameterDirection.InputOutput;

                    Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure,
                        "S_Ins_PromotionPrizeTemplete", Paramm);


                    if (int.Parse(Paramm[4].Value.ToString()) == 0)
                    {
                        str = str + "خطا در ثبت الگو " + "-" + Paramm[5].Value.ToString();
                        // The throw routes the failure into the catch, which restores the form and
                        // shows the exception's message.
                        throw new ArgumentNullException(str);
                    }
                    LoadDataTempleteGrid();

                    this.Cursor = Cursors.Default;
                    splitContainer1.Enabled = true;
                    str += "ثبت انجام شد برای مشاهده به لیست الگوها مراجعه شود";
                    MessageBox.Show(str);
                }
                catch (Exception E)
                {
                    this.Cursor = Cursors.Default;
                    splitContainer1.Enabled = true;
                    str = E.Message;
                    MessageBox.Show(str);
                }
            }
        }
        /// <summary>
        /// Handles the template link cells: Deleted removes the whole template from the database,
        /// and Addedd loads it into the form.
        /// </summary>
        private void gridTemplete_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column != null)
            {
                if (gridTemplete.RowCount > 0)
                {
                    if (gridTemplete.CurrentRow != null)
                    {
                        if (gridTemplete.CurrentRow.RowType == RowType.Record)
                        {
                            // The delete branch runs only for a column whose DataMember is
                            // "Deleted".
                            if (e.Column.DataMember == "Deleted")
                            {
                                DelItemFromTemplete();
                            }
                            else if (e.Column.DataMember == "Addedd")
                            {
                                // A template can be loaded only when the first basket row has a
                                // good, because every loaded prize takes that good; an empty
                                // basket gets the same message.
                                if (gridBasket.RowCount == 0 || gridBasket.GetRow(0).Cells["GoodCode"].Value.ToString().Trim() == "")
                                {
                                    MessageBox.Show("ابتدا کالا در سبد کالا مشخص گردد");
                                    gridBasket.Focus();
                                }
                                else
                                    LoadItemTempleteTo();
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Deletes every stored row of the selected template's year and number with one command,
        /// and reloads the list when Utility.ExecutCommand reports success. A blank TNumber is
        /// rejected first.
        /// </summary>
        private void DelItemFromTemplete()
        {
            var cr = gridTemplete.CurrentRow;
            if (cr == null)
                MessageBox.Show("ردیف درست انتخاب نشده");
            else if (cr.Cells["TNumber"].Value.ToString().Trim() == "")
                MessageBox.Show("ردیف درست انتخاب نشده");

            else if (cr != null && cr.RowType == RowType.Record)
            {
                if (Utility.ExecutCommand(String.Format(@"DELETE FROM S_PromotionPrizeDetailsTemplete Where FinancYear='{0}' And TNumber={1}",
                    cr.Cells["FinancYear"].Value.ToString().Replace("'", "''"), cr.Cells["TNumber"].Value.ToString())))
                {
                    LoadDataTempleteGrid();
                }
                else
                {
                    MessageBox.Show(" خطا در حذف الگو");
                }
            }
        }
        /// <summary>
        /// Replaces the conditions and prizes in memory with the selected template. Each template
        /// row becomes one condition row under the current PromotionID and ConditionID and one
        /// prize row for the first basket row's good. Nothing reaches the database until BtnSave.
        /// </summary>
        private void LoadItemTempleteTo()
        {
            var cr = gridTemplete.CurrentRow;
            if (cr == null)
                MessageBox.Show("ردیف درست انتخاب نشده");
            else if (cr.Cells["TNumber"].Value.ToString().Trim() == "")
                MessageBox.Show("ردیف درست انتخاب نشده");
            else if (gridBasket.RowCount == 0)
            {
                MessageBox.Show("سبد کالا خالی است");

            }
            else
            {
                gridCondition.DataSource = null;
                gridPrize.DataSource = null;
                // Clear keeps the columns from LoadData's queries, which NewRow below relies on,
                // so LoadData must have run first.
                ConditionSource.Clear();
                PrizeSource.Clear();

                LoadDataTemplete(gridTemplete.CurrentRow.Cells["FinancYear"].Value.ToString(), gridTemplete.CurrentRow.Cells["TNumber"].Value.ToString());
                if (cr != null)
                {
                    // A level stored with several prize rows produces one condition row per prize
                    // row, so that level appears that many times in gridCondition.
                    DataRow[] GridPrizes = PrizeTempleteSource.Select();
                    for (int i = 0; i < GridPrizes.Length; i++)
                    {
                        var item = GridPrizes[i];
                        DataRow tmpCondition = ConditionSource.NewRow();

                        //شرط
                        tmpCondition.BeginEdit();
                        tmpCondition["PromotionID"] = PromotionID;
                        tmpCondition["ConditionID"] = ConditionID;
                        tmpCondition["LevelID"] = item["LevelID"];
                        tmpCondition["ConditionType"] = item["ConditionType"];
                        tmpCondition["ConditionTypeDesc"] = item["ConditionType"].ToString() == "1" ? "تعدادی" : item["ConditionType"].ToString() == "2" ? "ریالی" : "";
                        tmpCondition["Amount"] = item["Amount"];
                        tmpCondition["CalculateID"] = item["CalculateID"];
                        // The byte casts unbox CalculateID, PrizeType and RatioID, so these
                        // template columns must come back as tinyint. Any other type, or a null,
                        // throws InvalidCastException.
                        tmpCondition["CalculateDesc"] = ((byte)item["CalculateID"] == 1 ? "خطی" : (byte)item["CalculateID"] == 2 ? "حجمی" : "") + " " + ((byte)item["PrizeType"] == 1 ? "خطی" : (byte)item["PrizeType"] == 2 ? "انتخابی <یا>" : (byte)item["PrizeType"] == 3 ? "انتخابی <سبد کالا>" : (byte)item["PrizeType"] == 4 ? "انتخابی <پلکانی>" : "");
                        tmpCondition["RatioID"] = item["RatioID"];
                        tmpCondition["RatioIDDesc"] = (byte)item["RatioID"] == 1 ? "هر" : (byte)item["RatioID"] == 2 ? "ثابت" : "";
                        tmpCondition["ConSelective"] = item["ConSelective"];
                        tmpCondition["ConStatus"] = DBNull.Value;
                        tmpCondition["Deleted"] = "حذف";
                        tmpCondition.EndEdit();

                        ConditionSource.Rows.Add(tmpCondition);
                        ConditionSource.AcceptChanges();

                        //جایزه
                        DataRow tmpPrize = PrizeSource.NewRow();
                        // PrizeID and PrizeDetailID stay null for template prizes; the prize
                        // lookups match them with PrizeDetailID IS NULL (PrizeRowFilter).
                        tmpPrize["PrizeID"] = DBNull.Value;
                        tmpPrize["PrizeDetailID"] = DBNull.Value;
                        tmpPrize["ConditionID"] = ConditionID;
                        tmpPrize["LevelID"] = item["LevelID"];
                        tmpPrize["GoodCode"] = gridBasket.GetRow(0).Cells["GoodCode"].Value;
                        tmpPrize["GoodName"] = gridBasket.GetRow(0).Cells["GoodName"].Value;
                        tmpPrize["PrizeAmount"] = item["PrizeAmount"];
                        tmpPrize["PrizeAmountSupplier"] = item["PrizeAmountSupplier"];
                        tmpPrize["PrizeQty"] = item["PrizeQty"];
                        tmpPrize["PrizeQtySupplier"] = item["PrizeQtySupplier"];
                        tmpPrize["PrizePercent"] = item["PrizePercent"];
                        tmpPrize["PrizePercentSupplier"] = item["PrizePercentSupplier"];
                        tmpPrize["PrizePaymentDay"] = item["PrizePaymentDay"];
                        tmpPrize["PrizePaymentDaySupplier"] = item["PrizePaymentDaySupplier"];
                        tmpPrize["PrizePaymentType"] = item["PrizePaymentType"];
                        tmpPrize["PrizeQtyType"] = item["PrizeQtyType"];
                        // The prize-type text here has no case for type 4, which the CalculateDesc
                        // text above does have.
                        tmpPrize["PrizeTypeDesc"] = ((byte)item["PrizeType"] == 1 ? "خطی" : (byte)item["PrizeType"] == 2 ? "انتخابی (یا)" : (byte)item["PrizeType"] == 3 ? "انتخابی (سبد کالا)" : "");
                        tmpPrize["PrizeType"] = item["PrizeType"];
                        tmpPrize["Deleted"] = "حذف";
                        tmpPrize.EndEdit();

                        PrizeSource.Rows.Add(tmpPrize);
                        PrizeSource.AcceptChanges();
                    }


                    //نتیجه گیری
                    gridCondition.DataSource = ConditionSource;

                    //جهت سهولت انتخاب اولین شرط
                    if (gridCondition.RowCount > 0)
                    {
                        if (gridCondition.CurrentRow != null)
                        {
                            if (gridCondition.CurrentRow.RowType == RowType.Record)
                            {
                                // Uses the same first-condition selection as LoadData, so the
                                // grids show the first loaded level.
                                LoadBasket(gridCondition.GetValue("ConditionID").ToString());
                                LoadPrize(gridCondition.GetValue("ConditionID").ToString(), gridCondition.GetValue("LevelID").ToString());
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Disposes the designer container, which holds the context menu and the tooltip, before
        /// the base form cleanup.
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
        /// Designer layout: a top strip holds the save, reload and close buttons. Below it, the
        /// left side stacks gridCondition over the template list and its entry box, and the right
        /// side stacks gridBasket, with its context menu, over gridPrize. It also wires the grid,
        /// button and menu events handled above, and wires Load to FrmPromotionEntryCopy_Load.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout gridCondition_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridCondition_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column11.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPromotionEntryCopy));
            Janus.Windows.GridEX.GridEXLayout gridTemplete_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridTemplete_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.Image");
            Janus.Windows.Common.Layouts.JanusLayoutReference gridTemplete_DesignTimeLayout_Reference_1 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.Image");
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.Image");
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_1 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.Image");
            Janus.Windows.GridEX.GridEXLayout gridPrize_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPrize_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.Image");
            this.radGroupBox4 = new Telerik.WinControls.UI.RadGroupBox();
            this.SplitTemplete = new System.Windows.Forms.SplitContainer();
            this.gridCondition = new Janus.Windows.GridEX.GridEX();
            this.splitT2 = new System.Windows.Forms.SplitContainer();
            this.gridTemplete = new Janus.Windows.GridEX.GridEX();
            this.GrpAddTemplete = new System.Windows.Forms.GroupBox();
            this.btnSaveTeplete = new Telerik.WinControls.UI.RadButton();
            this.label2 = new System.Windows.Forms.Label();
            this.txtTYear = new Janus.Windows.GridEX.EditControls.EditBox();
            this.label1 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.TxtTDesc = new Janus.Windows.GridEX.EditControls.EditBox();
            this.txtTNo = new Janus.Windows.GridEX.EditControls.EditBox();
            this.splitContainer1 = new System.Windows.Forms.SplitContainer();
            this.LblNew = new System.Windows.Forms.Label();
            this.BtnRet = new Telerik.WinControls.UI.RadButton();
            this.lblPromotionDesc = new System.Windows.Forms.Label();
            this.BtnClose = new Telerik.WinControls.UI.RadButton();
            this.BtnSave = new Telerik.WinControls.UI.RadButton();
            this.splitContainer2 = new System.Windows.Forms.SplitContainer();
            this.splitContainer3 = new System.Windows.Forms.SplitContainer();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip2 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.toolStripMenuItemDelGoodCode = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItemNewGoodCode = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.toolStripMenuItemNewGoodCodeWithDefualt = new System.Windows.Forms.ToolStripMenuItem();
            this.radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridPrize = new Janus.Windows.GridEX.GridEX();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox4)).BeginInit();
            this.radGroupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.SplitTemplete)).BeginInit();
            this.SplitTemplete.Panel1.SuspendLayout();
            this.SplitTemplete.Panel2.SuspendLayout();
            this.SplitTemplete.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCondition)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitT2)).BeginInit();
            this.splitT2.Panel1.SuspendLayout();
            this.splitT2.Panel2.SuspendLayout();
            this.splitT2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridTemplete)).BeginInit();
            this.GrpAddTemplete.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnSaveTeplete)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).BeginInit();
            this.splitContainer1.Panel1.SuspendLayout();
            this.splitContainer1.Panel2.SuspendLayout();
            this.splitContainer1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BtnRet)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BtnClose)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BtnSave)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer2)).BeginInit();
            this.splitContainer2.Panel1.SuspendLayout();
            this.splitContainer2.Panel2.SuspendLayout();
            this.splitContainer2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer3)).BeginInit();
            this.splitContainer3.Panel1.SuspendLayout();
            this.splitContainer3.Panel2.SuspendLayout();
            this.splitContainer3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.contextMenuStrip2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).BeginInit();
            this.radGroupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox4
            // 
            this.radGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox4.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox4.Controls.Add(this.SplitTemplete);
            this.radGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox4.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox4.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox4.HeaderText = "شروط دریافت جایزه";
            this.radGroupBox4.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox4.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox4.Name = "radGroupBox4";
            this.radGroupBox4.Size = new System.Drawing.Size(487, 648);
            this.radGroupBox4.TabIndex = 10;
            this.radGroupBox4.Text = "شروط دریافت جایزه";
            this.radGroupBox4.ThemeName = "Office2010Blue";
            // 
            // SplitTemplete
            // 
            this.SplitTemplete.Dock = System.Windows.Forms.DockStyle.Fill;
            this.SplitTemplete.Location = new System.Drawing.Point(2, 18);
            this.SplitTemplete.Name = "SplitTemplete";
            this.SplitTemplete.Orientation = System.Windows.Forms.Orientation.Horizontal;
            this.SplitTemplete.Panel1.Controls.Add(this.gridCondition);
            this.SplitTemplete.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.SplitTemplete.Panel2.Controls.Add(this.splitT2);
            this.SplitTemplete.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.SplitTemplete.Size = new System.Drawing.Size(483, 628);
            this.SplitTemplete.SplitterDistance = 298;
            this.SplitTemplete.TabIndex = 24;
            // 
            // gridCondition
            // 
            this.gridCondition.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridCondition.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            gridCondition_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridCondition_DesignTimeLayout_Reference_0.Instance");
            gridCondition_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridCondition_DesignTimeLayout_Reference_0});
            gridCondition_DesignTimeLayout.LayoutString = resources.GetString("gridCondition_DesignTimeLayout.LayoutString");
            this.gridCondition.DesignTimeLayout = gridCondition_DesignTimeLayout;
            this.gridCondition.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCondition.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridCondition.GroupByBoxVisible = false;
            this.gridCondition.KeepRowSettings = true;
            this.gridCondition.Location = new System.Drawing.Point(0, 0);
            this.gridCondition.Name = "gridCondition";
            this.gridCondition.Size = new System.Drawing.Size(483, 298);
            this.gridCondition.TabIndex = 23;
            this.gridCondition.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridCondition_LinkClicked);
            this.gridCondition.Click += new System.EventHandler(this.gridCondition_Click);
            // 
            // splitT2
            // 
            this.splitT2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitT2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2;
            this.splitT2.IsSplitterFixed = true;
            this.splitT2.Location = new System.Drawing.Point(0, 0);
            this.splitT2.Name = "splitT2";
            this.splitT2.Orientation = System.Windows.Forms.Orientation.Horizontal;
            this.splitT2.Panel1.Controls.Add(this.gridTemplete);
            this.splitT2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitT2.Panel2.Controls.Add(this.GrpAddTemplete);
            this.splitT2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitT2.Size = new System.Drawing.Size(483, 326);
            this.splitT2.SplitterDistance = 248;
            this.splitT2.TabIndex = 0;
            // 
            // gridTemplete
            // 
            this.gridTemplete.AlternatingColors = true;
            this.gridTemplete.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LightYellow;
            gridTemplete_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridTemplete_DesignTimeLayout_Reference_0.Instance");
            gridTemplete_DesignTimeLayout_Reference_1.Instance = resources.GetObject("gridTemplete_DesignTimeLayout_Reference_1.Instance");
            gridTemplete_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridTemplete_DesignTimeLayout_Reference_0,
            gridTemplete_DesignTimeLayout_Reference_1});
            gridTemplete_DesignTimeLayout.LayoutString = resources.GetString("gridTemplete_DesignTimeLayout.LayoutString");
            this.gridTemplete.DesignTimeLayout = gridTemplete_DesignTimeLayout;
            this.gridTemplete.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridTemplete.FilterMode = (Janus.Windows.GridEX.FilterMode)2;
            this.gridTemplete.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridTemplete.GroupByBoxVisible = false;
            this.gridTemplete.Location = new System.Drawing.Point(0, 0);
            this.gridTemplete.Name = "gridTemplete";
            this.gridTemplete.Size = new System.Drawing.Size(483, 248);
            this.gridTemplete.TabIndex = 14;
            this.gridTemplete.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridTemplete.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridTemplete_LinkClicked);
            // 
            // GrpAddTemplete
            // 
            this.GrpAddTemplete.Controls.Add(this.btnSaveTeplete);
            this.GrpAddTemplete.Controls.Add(this.label2);
            this.GrpAddTemplete.Controls.Add(this.txtTYear);
            this.GrpAddTemplete.Controls.Add(this.label1);
            this.GrpAddTemplete.Controls.Add(this.label4);
            this.GrpAddTemplete.Controls.Add(this.TxtTDesc);
            this.GrpAddTemplete.Controls.Add(this.txtTNo);
            this.GrpAddTemplete.Dock = System.Windows.Forms.DockStyle.Fill;
            this.GrpAddTemplete.Location = new System.Drawing.Point(0, 0);
            this.GrpAddTemplete.Name = "GrpAddTemplete";
            this.GrpAddTemplete.Size = new System.Drawing.Size(483, 74);
            this.GrpAddTemplete.TabIndex = 0;
            this.GrpAddTemplete.TabStop = false;
            this.GrpAddTemplete.Text = "ذخیره و اضافه کردن الگو";
            // 
            // btnSaveTeplete
            // 
            this.btnSaveTeplete.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.btnSaveTeplete.Image = ((System.Drawing.Image)(resources.GetObject("btnSaveTeplete.Image")));
            this.btnSaveTeplete.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnSaveTeplete.Location = new System.Drawing.Point(15, 15);
            this.btnSaveTeplete.Name = "btnSaveTeplete";
            this.btnSaveTeplete.Size = new System.Drawing.Size(77, 26);
            this.btnSaveTeplete.TabIndex = 26;
            this.btnSaveTeplete.Text = "ذخیره";
            this.btnSaveTeplete.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnSaveTeplete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnSaveTeplete.ThemeName = "Breeze";
            this.btnSaveTeplete.Click += new System.EventHandler(this.btnSaveTeplete_Click);
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(438, 21);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(35, 13);
            this.label2.TabIndex = 18;
            this.label2.Text = "سال :";
            // 
            // txtTYear
            // 
            this.txtTYear.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtTYear.Location = new System.Drawing.Point(359, 17);
            this.txtTYear.Name = "txtTYear";
            this.txtTYear.Size = new System.Drawing.Size(68, 21);
            this.txtTYear.TabIndex = 17;
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(275, 21);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(44, 13);
            this.label1.TabIndex = 16;
            this.label1.Text = "شماره :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(433, 50);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(40, 13);
            this.label4.TabIndex = 14;
            this.label4.Text = "عنوان :";
            // 
            // TxtTDesc
            // 
            this.TxtTDesc.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.TxtTDesc.Location = new System.Drawing.Point(6, 46);
            this.TxtTDesc.Name = "TxtTDesc";
            this.TxtTDesc.Size = new System.Drawing.Size(424, 21);
            this.TxtTDesc.TabIndex = 13;
            // 
            // txtTNo
            // 
            this.txtTNo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtTNo.Location = new System.Drawing.Point(133, 17);
            this.txtTNo.Name = "txtTNo";
            this.txtTNo.Size = new System.Drawing.Size(136, 21);
            this.txtTNo.TabIndex = 15;
            // 
            // splitContainer1
            // 
            this.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.splitContainer1.IsSplitterFixed = true;
            this.splitContainer1.Location = new System.Drawing.Point(0, 0);
            this.splitContainer1.Name = "splitContainer1";
            this.splitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal;
            this.splitContainer1.Panel1.Controls.Add(this.LblNew);
            this.splitContainer1.Panel1.Controls.Add(this.BtnRet);
            this.splitContainer1.Panel1.Controls.Add(this.lblPromotionDesc);
            this.splitContainer1.Panel1.Controls.Add(this.BtnClose);
            this.splitContainer1.Panel1.Controls.Add(this.BtnSave);
            this.splitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer1.Panel2.Controls.Add(this.splitContainer2);
            this.splitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer1.Size = new System.Drawing.Size(1253, 733);
            this.splitContainer1.SplitterDistance = 81;
            this.splitContainer1.TabIndex = 11;
            // 
            // LblNew
            // 
            this.LblNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.LblNew.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.LblNew.ForeColor = System.Drawing.Color.MediumBlue;
            this.LblNew.Location = new System.Drawing.Point(478, 13);
            this.LblNew.Name = "LblNew";
            this.LblNew.Size = new System.Drawing.Size(97, 28);
            this.LblNew.TabIndex = 30;
            this.LblNew.Text = "کپی شد";
            // 
            // BtnRet
            // 
            this.BtnRet.Image = ((System.Drawing.Image)(resources.GetObject("BtnRet.Image")));
            this.BtnRet.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.BtnRet.Location = new System.Drawing.Point(327, 8);
            this.BtnRet.Name = "BtnRet";
            this.BtnRet.Size = new System.Drawing.Size(145, 34);
            this.BtnRet.TabIndex = 29;
            this.BtnRet.Text = "بازیابی اطلاعات";
            this.BtnRet.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.BtnRet.ThemeName = "Breeze";
            this.toolTip1.SetToolTip(this.BtnRet, "با بازیابی به اطلاعات قبل از تغییرات اعمال شده کنونی بر میگردید");
            this.BtnRet.Click += new System.EventHandler(this.BtnRet_Click);
            // 
            // lblPromotionDesc
            // 
            this.lblPromotionDesc.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.lblPromotionDesc.ForeColor = System.Drawing.Color.Crimson;
            this.lblPromotionDesc.Location = new System.Drawing.Point(604, 13);
            this.lblPromotionDesc.Name = "lblPromotionDesc";
            this.lblPromotionDesc.Size = new System.Drawing.Size(628, 54);
            this.lblPromotionDesc.TabIndex = 27;
            this.lblPromotionDesc.Text = ". . .";
            this.lblPromotionDesc.Visible = false;
            // 
            // BtnClose
            // 
            this.BtnClose.Image = ((System.Drawing.Image)(ZenriRia.Properties.Resources.cancel));
            this.BtnClose.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.BtnClose.Location = new System.Drawing.Point(25, 8);
            this.BtnClose.Name = "BtnClose";
            this.BtnClose.Size = new System.Drawing.Size(145, 34);
            this.BtnClose.TabIndex = 26;
            this.BtnClose.Text = "خروج";
            this.BtnClose.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.BtnClose.ThemeName = "TelerikMetroBlue";
            this.BtnClose.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // BtnSave
            // 
            this.BtnSave.Image = ((System.Drawing.Image)(resources.GetObject("BtnSave.Image")));
            this.BtnSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.BtnSave.Location = new System.Drawing.Point(176, 8);
            this.BtnSave.Name = "BtnSave";
            this.BtnSave.Size = new System.Drawing.Size(145, 34);
            this.BtnSave.TabIndex = 25;
            this.BtnSave.Text = "ثبت و تبدیل به بخشنامه";
            this.BtnSave.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.BtnSave.ThemeName = "Breeze";
            this.BtnSave.Click += new System.EventHandler(this.BtnSave_Click);
            // 
            // splitContainer2
            // 
            this.splitContainer2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.splitContainer2.IsSplitterFixed = true;
            this.splitContainer2.Location = new System.Drawing.Point(0, 0);
            this.splitContainer2.Name = "splitContainer2";
            this.splitContainer2.Panel1.Controls.Add(this.radGroupBox4);
            this.splitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer2.Panel2.Controls.Add(this.splitContainer3);
            this.splitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer2.Size = new System.Drawing.Size(1253, 648);
            this.splitContainer2.SplitterDistance = 487;
            this.splitContainer2.TabIndex = 11;
            // 
            // splitContainer3
            // 
            this.splitContainer3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.splitContainer3.IsSplitterFixed = true;
            this.splitContainer3.Location = new System.Drawing.Point(0, 0);
            this.splitContainer3.Name = "splitContainer3";
            this.splitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal;
            this.splitContainer3.Panel1.Controls.Add(this.radGroupBox2);
            this.splitContainer3.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer3.Panel2.Controls.Add(this.radGroupBox3);
            this.splitContainer3.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer3.Size = new System.Drawing.Size(762, 648);
            this.splitContainer3.SplitterDistance = 237;
            this.splitContainer3.TabIndex = 12;
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox2.Controls.Add(this.gridBasket);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "کالاهای مشمول شرط";
            this.radGroupBox2.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(762, 237);
            this.radGroupBox2.TabIndex = 11;
            this.radGroupBox2.Text = "کالاهای مشمول شرط";
            this.radGroupBox2.ThemeName = "Office2010Blue";
            // 
            // gridBasket
            // 
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridBasket.ContextMenuStrip = this.contextMenuStrip2;
            gridBasket_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance");
            gridBasket_DesignTimeLayout_Reference_1.Instance = resources.GetObject("gridBasket_DesignTimeLayout_Reference_1.Instance");
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridBasket_DesignTimeLayout_Reference_0,
            gridBasket_DesignTimeLayout_Reference_1});
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(2, 18);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(758, 217);
            this.gridBasket.TabIndex = 12;
            this.gridBasket.VisualStyle = (Janus.Windows.GridEX.VisualStyle)6;
            this.gridBasket.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridBasket_LinkClicked);
            this.gridBasket.MouseDoubleClick += new System.Windows.Forms.MouseEventHandler(this.gridBasket_MouseDoubleClick);
            // 
            // contextMenuStrip2
            // 
            this.contextMenuStrip2.ImageScalingSize = new System.Drawing.Size(32, 32);
            this.contextMenuStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripMenuItemDelGoodCode,
            this.toolStripMenuItemNewGoodCode,
            this.toolStripSeparator1,
            this.toolStripMenuItemNewGoodCodeWithDefualt});
            this.contextMenuStrip2.Name = "contextMenuStrip1";
            this.contextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip2.Size = new System.Drawing.Size(260, 124);
            this.toolTip1.SetToolTip(this.contextMenuStrip2, "اضافه و حذف ایتم به کالاهای مشروط");
            // 
            // toolStripMenuItemDelGoodCode
            // 
            this.toolStripMenuItemDelGoodCode.Image = ((System.Drawing.Image)(ZenriRia.Properties.Resources.delete));
            this.toolStripMenuItemDelGoodCode.Name = "toolStripMenuItemDelGoodCode";
            this.toolStripMenuItemDelGoodCode.Size = new System.Drawing.Size(259, 38);
            this.toolStripMenuItemDelGoodCode.Text = "حذف";
            this.toolStripMenuItemDelGoodCode.Click += new System.EventHandler(this.toolStripMenuItemDelGoodCode_Click);
            // 
            // toolStripMenuItemNewGoodCode
            // 
            this.toolStripMenuItemNewGoodCode.Font = new System.Drawing.Font("Tahoma", 9F);
            this.toolStripMenuItemNewGoodCode.Image = ((System.Drawing.Image)(ZenriRia.Properties.Resources.plus));
            this.toolStripMenuItemNewGoodCode.Name = "toolStripMenuItemNewGoodCode";
            this.toolStripMenuItemNewGoodCode.Size = new System.Drawing.Size(259, 38);
            this.toolStripMenuItemNewGoodCode.Text = "اضافه";
            this.toolStripMenuItemNewGoodCode.Click += new System.EventHandler(this.toolStripMenuItemNewGoodCode_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(256, 6);
            // 
            // toolStripMenuItemNewGoodCodeWithDefualt
            // 
            this.toolStripMenuItemNewGoodCodeWithDefualt.Name = "toolStripMenuItemNewGoodCodeWithDefualt";
            this.toolStripMenuItemNewGoodCodeWithDefualt.Size = new System.Drawing.Size(259, 38);
            this.toolStripMenuItemNewGoodCodeWithDefualt.Text = "اضافه با همگن سازی حوایز اعطایی";
            this.toolStripMenuItemNewGoodCodeWithDefualt.Click += new System.EventHandler(this.toolStripMenuItemNewGoodCodeWithDefualt_Click);
            // 
            // radGroupBox3
            // 
            this.radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox3.Controls.Add(this.gridPrize);
            this.radGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox3.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox3.HeaderText = "جایزه اعطایی";
            this.radGroupBox3.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox3.Name = "radGroupBox3";
            this.radGroupBox3.Size = new System.Drawing.Size(762, 407);
            this.radGroupBox3.TabIndex = 12;
            this.radGroupBox3.Text = "جایزه اعطایی";
            this.radGroupBox3.ThemeName = "Office2010Blue";
            // 
            // gridPrize
            // 
            this.gridPrize.AlternatingColors = true;
            this.gridPrize.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridPrize_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridPrize_DesignTimeLayout_Reference_0.Instance");
            gridPrize_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridPrize_DesignTimeLayout_Reference_0});
            gridPrize_DesignTimeLayout.LayoutString = resources.GetString("gridPrize_DesignTimeLayout.LayoutString");
            this.gridPrize.DesignTimeLayout = gridPrize_DesignTimeLayout;
            this.gridPrize.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPrize.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridPrize.GroupByBoxVisible = false;
            this.gridPrize.Location = new System.Drawing.Point(2, 18);
            this.gridPrize.Name = "gridPrize";
            this.gridPrize.Size = new System.Drawing.Size(758, 387);
            this.gridPrize.TabIndex = 13;
            this.gridPrize.CellUpdated += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridPrize_CellUpdated);
            this.gridPrize.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridPrize_LinkClicked);
            // 
            // FrmPromotionEntryCopy
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.LightBlue;
            this.ClientSize = new System.Drawing.Size(1253, 733);
            this.Controls.Add(this.splitContainer1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmPromotionEntryCopy";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "تعیین کالاهای مشمول شرط جهت کپی";
            this.Load += new System.EventHandler(this.FrmPromotionEntryCopy_Load);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox4)).EndInit();
            this.radGroupBox4.ResumeLayout(false);
            this.SplitTemplete.Panel1.ResumeLayout(false);
            this.SplitTemplete.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.SplitTemplete)).EndInit();
            this.SplitTemplete.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCondition)).EndInit();
            this.splitT2.Panel1.ResumeLayout(false);
            this.splitT2.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitT2)).EndInit();
            this.splitT2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridTemplete)).EndInit();
            this.GrpAddTemplete.ResumeLayout(false);
            this.GrpAddTemplete.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnSaveTeplete)).EndInit();
            this.splitContainer1.Panel1.ResumeLayout(false);
            this.splitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).EndInit();
            this.splitContainer1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.BtnRet)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BtnClose)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BtnSave)).EndInit();
            this.splitContainer2.Panel1.ResumeLayout(false);
            this.splitContainer2.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer2)).EndInit();
            this.splitContainer2.ResumeLayout(false);
            this.splitContainer3.Panel1.ResumeLayout(false);
            this.splitContainer3.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer3)).EndInit();
            this.splitContainer3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.contextMenuStrip2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).EndInit();
            this.radGroupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).EndInit();
            this.ResumeLayout(false);
        }
    }

}
