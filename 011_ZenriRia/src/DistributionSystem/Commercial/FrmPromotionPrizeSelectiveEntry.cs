/*
 * Lets the user define one prize for a single promotion condition and level. The caller sets
 * PromotionID, ConditionID, PrizeType, LevelID, GoodCode and GoodName before the form loads. The
 * add button checks the inputs and refuses if a prize already exists, either in the grid or in the
 * database. It then puts one row into dt, sends it to S_Ins_PromotionPrize as a table-valued
 * parameter, and reloads the grid through GetPrize. The link column and the context menu delete a
 * prize detail through S_Del_Promotion, and the default menu item moves the PrizeDefault flag to
 * the selected detail.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using ZenriRia.Properties;

namespace ZenriRia.DistributionSystem.Commercial
{
    public partial class FrmPromotionPrizeSelectiveEntry : Form
    {
        /// <summary>
        /// Row buffer for the insert, rebuilt on every Load. A table assigned through DT before the
        /// form loads is replaced by Load.
        /// </summary>
        private DataTable dt;
        public FrmPromotionPrizeSelectiveEntry()
        {
            InitializeComponent();
            // Load is raised only when the form is first shown, so the caller's property values
            // are in place by the time the handler reads them.
            Load += FrmPromotionPrizeEntry_Load;
        }
        private void FrmPromotionPrizeEntry_Load(object sender, EventArgs e)
        {
            // Brings the enabled state of the four amount boxes in line with the check boxes at
            // startup. The handler ignores sender and e, so nulls are fine.
            chkAmount_CheckedChanged(null, null);
            // Columns are added untyped, so they hold strings. A table-valued parameter maps
            // columns by position, so this order must match the columns of dbo.PromotionPrize.
            dt = new DataTable();
            dt.Columns.Add("GoodCode");
            dt.Columns.Add("PrizeAmount");
            dt.Columns.Add("PrizeAmountSupplier");
            dt.Columns.Add("PrizeQty");
            dt.Columns.Add("PrizeQtySupplier");
            dt.Columns.Add("PrizePercent");
            dt.Columns.Add("PrizePercentSupplier");
            dt.Columns.Add("PrizePayment");
            dt.Columns.Add("PrizePaymentDaySupplier");
            dt.Columns.Add("PrizePaymentType");
            dt.Columns.Add("PrizeQtyType");

            // Seeds the product selector with the good passed in by the caller.
            UCProd.ID = GoodCode;
            UCProd.Value = GoodName;

        }
        public int PromotionID { get; set; }
        /// <summary>
        /// Both ConditionID and LevelID scope every query and update in the form, as well as the
        /// insert.
        /// </summary>
        public int ConditionID { get; set; }
        public int PrizeType { get; set; }
        public int LevelID { get; set; }
        public string GoodCode { get; set; }
        public string GoodName { get; set; }

        public DataTable DT { get { return dt; } set { dt = value; } }
        /// <summary>
        /// The checks run in order and the first failure stops the add. A quantity prize also needs
        /// a product: "-1" is the selector's initial ID and means nothing is chosen.
        /// </summary>
        private void uiButton1_Click(object sender, EventArgs e)
        {
            if (chkAmount.Checked && txtAmountA.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            else if (chkQty.Checked && ((txtQtyA.Text.Trim() == "" || UCProd.ID == "-1" || UCProd.ID.Trim() == "")))
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            else if (chkPercent.Checked && txtPercentA.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            else if (chkPayment.Checked && txtPaymentA.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            else if (gridPrize.RowCount > 0)
            {
                MessageBox.Show("فقط یک کالا و شرط امکان پذیر است لطفا قبل از اضافه کردن قبلی حذف گردد");
                return;
            }
            else
            {
                // Checks the database even when the grid is empty. Before the first add the grid
                // is unbound, so a prize stored in an earlier session would not appear there.
                DataTable db = GetPrize(ConditionID);
                if (db.Rows.Count > 0)
                {
                    MessageBox.Show("برای پله فوق بخشنامه صادر شده صدور مجددامکان پذیر نیست ");
                    return;
                }
            }

            // Cleared so the parameter carries exactly one row.
            dt.Clear();
            DataRow dr = dt.NewRow();
            dr["GoodCode"] = UCProd.ID;
            // A prize kind that is not checked is sent as "0". Each supplier column gets the same
            // value as its main column.
            dr["PrizeAmount"] = chkAmount.Checked ? txtAmountA.Text : "0";
            dr["PrizeAmountSupplier"] = chkAmount.Checked ? txtAmountA.Text : "0";
            dr["PrizeQty"] = chkQty.Checked ? txtQtyA.Text : "0";
            dr["PrizeQtySupplier"] = chkQty.Checked ? txtQtyA.Text : "0";
            dr["PrizePercent"] = chkPercent.Checked ? txtPercentA.Text : "0";
            dr["PrizePercentSupplier"] = chkPercent.Checked ? txtPercentA.Text : "0";
            dr["PrizePayment"] = chkPayment.Checked ? txtPaymentA.Text : "0";
            dr["PrizePaymentDaySupplier"] = chkPayment.Checked ? txtPaymentA.Text : "0";
            // The default of 0 covers the goods-row option. Otherwise each option maps to a fixed
            // code; for example, the under-60-days option gives 3 and the 0-to-30-days option
            // gives 7. These radios share groupBox3, so at most one is checked.
            int type = 0;
            if (rdbAllOrder.Checked)
                type = 1;
            else if (rdbAllSupplier.Checked)
                type = 2;
            else if (rdbExpire30.Checked)
                type = 7;
            else if (rdbExpire60.Checked)
                type = 3;
            else if (rdbExpire60To90.Checked)
                type = 4;
            else if (rdbExpire90To180.Checked)
                type = 5;
            else if (rdbExpire180To360.Checked)
                type = 6;

            dr["PrizePaymentType"] = type;
            // 0 means the quantity ratio option and 1 means the percent ratio option.
            dr["PrizeQtyType"] = rdbQty.Checked ? 0 : 1;
            dt.Rows.Add(dr);

            // @OK is an output that starts at 0; the procedure writes the result into it.
            SqlParameter[] cmm = new SqlParameter[6];
            for (int i = 0; i < cmm.Length; i++)
                cmm[i] = new SqlParameter();
            cmm[0].Value = dt;
            cmm[0].ParameterName = "@dtPrize";
            cmm[0].SqlDbType = SqlDbType.Structured;
            cmm[0].TypeName = "dbo.PromotionPrize";
            cmm[1].Value = ConditionID;
            cmm[1].ParameterName = "@ConditionID";
            cmm[1].SqlDbType = SqlDbType.Int;
            cmm[2].Value = PrizeType;
            cmm[2].ParameterName = "@PrizeType";
            cmm[2].SqlDbType = SqlDbType.Int;
            cmm[3].Value = 0;
            cmm[3].ParameterName = "@OK";
            cmm[3].SqlDbType = SqlDbType.Int;
            cmm[3].Direction = ParameterDirection.Output;
            cmm[4].Value = LevelID;
            cmm[4].ParameterName = "@LevelID";
            cmm[4].SqlDbType = SqlDbType.Int;
            cmm[5].Value = PromotionID;
            cmm[5].ParameterName = "@PromotionID";
            cmm[5].SqlDbType = SqlDbType.Int;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionPrize", cmm);
            // A zero result means the insert failed. The message is shown and the grid keeps its
            // old data.
            if (int.Parse(cmm[3].Value.ToString()) == 0)
            {
                MessageBox.Show("خطا در ثبت");
                return;
            }

            // Reloads the grid from the database so the rows carry the PrizeID and PrizeDetailID
            // that the delete and default handlers read.
            gridPrize.DataSource = GetPrize(ConditionID);
        }
        /// <summary>
        /// Emptiness is checked only once the grid has been bound. Example: add a prize, then
        /// delete it, and the grid is bound with 0 rows, so closing is refused. If nothing was ever
        /// added, the form closes freely. ControlBox is off in the designer, so this button is the
        /// form's visible exit.
        /// </summary>
        private void uiButton2_Click(object sender, EventArgs e)
        {
            if (gridPrize.DataSource != null)
            {
                if (gridPrize.RowCount < 1)
                {
                    MessageBox.Show("انتخاب حداقل 1 انتخاب الزامی میباشد");
                    return;
                }
            }
            Close();
        }
        /// <summary>
        /// All four check boxes share this handler, and it recomputes all four text boxes whichever
        /// box changed. The hidden B boxes are not touched.
        /// </summary>
        private void chkAmount_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAmount.Checked)
                txtAmountA.Enabled = true;
            else
                txtAmountA.Enabled = false;
            if (chkQty.Checked)
                txtQtyA.Enabled = true;
            else
                txtQtyA.Enabled = false;
            if (chkPercent.Checked)
                txtPercentA.Enabled = true;
            else
                txtPercentA.Enabled = false;
            if (chkPayment.Checked)
                txtPaymentA.Enabled = true;
            else
                txtPaymentA.Enabled = false;
        }
        private void حذفازلیستToolStripMenuItem_Click(object sender, EventArgs e)
        {
            var v = MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (v == DialogResult.No)
                return;
            SqlParameter[] cmm = new SqlParameter[10];
            for (int i = 0; i < cmm.Length; i++)
                cmm[i] = new SqlParameter();
            cmm[0].Value = 0;
            cmm[0].ParameterName = "@PromotionID";
            cmm[0].SqlDbType = SqlDbType.Int;
            cmm[1].Value = 0;
            cmm[1].ParameterName = "@ConditionID";
            cmm[1].SqlDbType = SqlDbType.Int;
            cmm[2].Value = gridPrize.GetValue("PrizeID").ToString();
            cmm[2].ParameterName = "@PrizeID";
            cmm[2].SqlDbType = SqlDbType.Int;
            cmm[3].Value = 0;
            cmm[3].ParameterName = "@OK";
            cmm[3].SqlDbType = SqlDbType.Int;
            cmm[3].Direction = ParameterDirection.Output;
            cmm[4].Value = gridPrize.GetValue("PrizeDetailID").ToString();
            cmm[4].ParameterName = "@RegID";
            cmm[4].SqlDbType = SqlDbType.Int;
            cmm[5].Value = 0;
            cmm[5].ParameterName = "@PGroupID";
            cmm[5].SqlDbType = SqlDbType.Int;
            cmm[6].Value = 0;
            cmm[6].ParameterName = "@PCode";
            cmm[6].SqlDbType = SqlDbType.Int;
            cmm[7].Value = 1;
            cmm[7].ParameterName = "@TypeID";
            cmm[7].SqlDbType = SqlDbType.Int;
            cmm[8].Value = 0;
            cmm[8].ParameterName = "@ErrorMessage";
            cmm[8].SqlDbType = SqlDbType.NVarChar;
            cmm[8].Direction = ParameterDirection.Output;
            cmm[8].Size = 300;
            cmm[9].Value = 0;
            cmm[9].ParameterName = "@LevelID";
            cmm[9].SqlDbType = SqlDbType.Int;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", cmm);
            // On failure the procedure's @ErrorMessage text, at most 300 characters, is shown and
            // the grid is left unchanged.
            if (int.Parse(cmm[3].Value.ToString()) == 0)
            {
                MessageBox.Show(cmm[8].Value.ToString());
                return;
            }
            gridPrize.DataSource = GetPrize(ConditionID);
        }
        /// <summary>
        /// Joins each header to its details on PrizeID. The left join to Good keeps details whose
        /// good code has no match, with a null GoodName. The parameter hides the ConditionID
        /// property, while LevelID comes from the property. The constant Deleted column feeds the
        /// grid's link column, and PrizeDefault becomes a text label when the flag is 1.
        /// </summary>
        private DataTable GetPrize(int ConditionID)
        {
            return Utility.DataAdapter(@"SELECT      N'حذف' Deleted,   h.ConditionID, h.PrizeID, h.PrizeType, d.GoodCode, d.PrizeAmount, d.PrizeAmountSupplier, d.PrizeQty, d.PrizeQtySupplier, d.PrizePercent, 
                         d.PrizePercentSupplier, d.PrizePaymentDay, d.PrizePaymentDaySupplier, d.PrizeDetailID,p.GoodName, 
(case d.PrizeDefault when 1 then N'پیش فرض' else '' end) PrizeDefault
FROM            S_PromotionPrizeHeader AS h INNER JOIN
                         S_PromotionPrizeDetails AS d ON h.PrizeID = d.PrizeID  left outer JOIN
                         Good AS p ON d.GoodCode = p.GoodCode
WHERE        (h.ConditionID = " + ConditionID + ") and  (h.LevelID = " + LevelID + ")");
        }

        /// <summary>
        /// Runs two separate statements. First it clears PrizeDefault on every detail under this
        /// condition and level, then it sets the flag on the selected detail, so exactly one detail
        /// ends up as default. Reversing the order would clear the flag just set.
        /// </summary>
        private void پیشفرضToolStripMenuItem_Click(object sender, EventArgs e)
        {
            Utility.ExecutCommand ( @"update d set PrizeDefault=0 from  S_PromotionPrizeHeader AS h INNER JOIN
                         S_PromotionPrizeDetails AS d  ON h.PrizeID = d.PrizeID where  (ConditionID = "+ConditionID +") and  (LevelID = "+LevelID+")");
            Utility.ExecutCommand("update S_PromotionPrizeDetails set PrizeDefault=1 where PrizeDetailID=" + gridPrize.GetValue("PrizeDetailID").ToString() ?? "");
            gridPrize.DataSource = GetPrize(ConditionID);

        }
        /// <summary>
        /// Shared by every amount text box. Any key outside '0' to '9' other than Backspace is
        /// swallowed, so no sign or decimal separator can be typed.
        /// </summary>
        private void txtAmountA_KeyPress(object sender, KeyPressEventArgs e)
        {
            if ((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != '\b')
                e.Handled = true;
        }

        private void gridPrize_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            // The delete runs only for clicks on the Deleted column.
            if (e.Column != null)
            {
                if (e.Column.DataMember == "Deleted")
                {
                    // The query joins the invoice references that point at this PrizeDetailID into
                    // one comma-separated string. When no invoice matches, @combinedString stays
                    // NULL, FactsNo comes back as DBNull, and the delete goes ahead. The local dt
                    // hides the field and does not change it.
                    DataTable dt =Utility.DataAdapter("DECLARE @combinedString VARCHAR(MAX)\r\n                                    SELECT @combinedString = COALESCE(@combinedString + ', ', '') + (CAST(CASE WHEN FactType =12 THEN 'ف' WHEN FactType =13 THEN 'م' ELSE 'س' END   AS VARCHAR(6)) +'/' +  CAST(FinancYear AS VARCHAR(5)) + '/' +  CAST(FactNo AS VARCHAR(10))) \r\n                                    FROM dbo.S_SalesPromotion \r\n                                     WHERE   PrizeDetailID = " + gridPrize.GetValue("PrizeDetailID").ToString() + " SELECT @combinedString as FactsNo " );
                    if (dt.Rows.Count > 0 && dt.Rows[0]["FactsNo"] != DBNull.Value)
                    {
                        // A prize that is already used on invoices is neither deleted nor changed;
                        // the message lists the invoices that use it.
                        MessageBox.Show(" این جایزه اعطایی در فاکتورهای " + dt.Rows[0]["FactsNo"] + " استفاده شده است حذف یااصلاح امکان پذیر نیست ");
                        return;
                    }
                    var v = MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (v == DialogResult.No)
                        return;
                    // Makes the same S_Del_Promotion call as the context-menu delete, with
                    // identical parameters.
                    SqlParameter[] cmm = new SqlParameter[10];
                    for (int i = 0; i < cmm.Length; i++)
                        cmm[i] = new SqlParameter();
                    cmm[0].Value = 0;
                    cmm[0].ParameterName = "@PromotionID";
                    cmm[0].SqlDbType = SqlDbType.Int;
                    cmm[1].Value = 0;
                    cmm[1].ParameterName = "@ConditionID";
                    cmm[1].SqlDbType = SqlDbType.Int;
                    cmm[2].Value = gridPrize.GetValue("PrizeID").ToString();
                    cmm[2].ParameterName = "@PrizeID";
                    cmm[2].SqlDbType = SqlDbType.Int;
                    cmm[3].Value = 0;
                    cmm[3].ParameterName = "@OK";
                    cmm[3].SqlDbType = SqlDbType.Int;
                    cmm[3].Direction = ParameterDirection.Output;
                    cmm[4].Value = gridPrize.GetValue("PrizeDetailID").ToString();
                    cmm[4].ParameterName = "@RegID";
                    cmm[4].SqlDbType = SqlDbType.Int;
                    cmm[5].Value = 0;
                    cmm[5].ParameterName = "@PGroupID";
                    cmm[5].SqlDbType = SqlDbType.Int;
                    cmm[6].Value = 0;
                    cmm[6].ParameterName = "@PCode";
                    cmm[6].SqlDbType = SqlDbType.Int;
                    cmm[7].Value = 1;
                    cmm[7].ParameterName = "@TypeID";
                    cmm[7].SqlDbType = SqlDbType.Int;
                    cmm[8].Value = 0;
                    cmm[8].ParameterName = "@ErrorMessage";
                    cmm[8].SqlDbType = SqlDbType.NVarChar;
                    cmm[8].Direction = ParameterDirection.Output;
                    cmm[8].Size = 300;
                    cmm[9].Value = 0;
                    cmm[9].ParameterName = "@LevelID";
                    cmm[9].SqlDbType = SqlDbType.Int;
                    Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", cmm);
                    if (int.Parse(cmm[3].Value.ToString()) == 0)
                    {
                        MessageBox.Show(cmm[8].Value.ToString());
                        return;
                    }
                    // Refreshes only on success, so a failed delete leaves the grid as it was.
                    gridPrize.DataSource = GetPrize(ConditionID);

                }
            }
        }
    }
}
