/*
 * Collects one prize definition for a promotion condition and saves it through a stored procedure.
 * The caller sets ConditionID, PromotionID, LevelID, PrizeType, GoodCode and GoodName before
 * showing the form. Load builds the row table, and the OK handler validates the inputs, adds one
 * row, and sends the whole table as a table-valued parameter. The form closes only when the
 * procedure's @OK output is nonzero.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace ZenriRia.DistributionSystem.Commercial
{
    public partial class FrmPromotionPrizeEntry : Form
    {
        /// <summary>
        /// Load creates this table anew, so any table assigned through DT before the form loads is
        /// replaced.
        /// </summary>
        DataTable dt;
        public int ConditionID { get; set; }
        public int PromotionID { get; set; }
        public int LevelID { get; set; }
        public string GoodCode { get; set; }
        public string GoodName { get; set; }


        int _IsNewLevel = 0;
        public int IsNewLevel
        {
            set { _IsNewLevel = value; }
        }

        public int PrizeType { get; set; }

        public DataTable DT
        {
            get { return dt; }
            set { dt = value; }
        }

        public FrmPromotionPrizeEntry()
        {
            InitializeComponent();
            this.Load += new EventHandler(FrmPromotionPrizeEntry_Load);
        }

        /// <summary>
        /// Runs chkAmount_CheckedChanged first so the text boxes match the designer defaults, where
        /// quantity and payment start checked and amount and percent do not.
        /// </summary>
        void FrmPromotionPrizeEntry_Load(object sender, EventArgs e)
        {
            this.chkAmount_CheckedChanged(null, null);
            dt = new DataTable();
            // SqlClient maps a DataTable to a table-valued parameter by column position, so this
            // column order is what dbo.PromotionPrize receives. The columns are untyped and hold
            // strings or the ints set below.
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

            // The product selector starts on the good passed in by the caller.
            this.UCProd.ID = GoodCode;
            this.UCProd.Value = GoodName;
        }
        /// <summary>
        /// Each checked prize kind needs its A box filled. A quantity prize also needs a product:
        /// the selector ID must not be blank or the designer default "-1".
        /// </summary>
        private void uiButton1_Click(object sender, EventArgs e)
        {
            if (this.chkAmount.Checked && txtAmountA.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            if (this.chkQty.Checked && (txtQtyA.Text.Trim() == "" || UCProd.ID == "-1" || UCProd.ID.Trim() == ""))
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            if (this.chkPercent.Checked && txtPercentA.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }
            if (this.chkPayment.Checked && txtPaymentA.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن مقدار الزامی میباشد");
                return;
            }

            // For prize type 4, earlier rows are dropped so only this entry is sent. For other
            // types, dt keeps no earlier rows: a rejected row is taken out again below, and a
            // saved one closes the form.
            if (PrizeType == 4)
            {
                dt.Rows.Clear();
            }

            FrmPromotionConditionEntry fp = new FrmPromotionConditionEntry();
            DataRow dr = dt.NewRow();
            dr["GoodCode"] = chkQty.Checked ? UCProd.ID :UCProd.ID;
            // A prize kind that is not checked is saved as "0". Each Supplier column gets the same
            // text as its main column.
            dr["PrizeAmount"] = chkAmount.Checked ? txtAmountA.Text  : "0";
            dr["PrizeAmountSupplier"] = this.chkAmount.Checked ? txtAmountA.Text : "0";
            dr["PrizeQty"] = chkQty.Checked ? txtQtyA.Text : "0";
            dr["PrizeQtySupplier"] = chkQty.Checked ? txtQtyA.Text : "0";
            dr["PrizePercent"] = chkPercent.Checked ? txtPercentA.Text : "0";
            dr["PrizePercentSupplier"] = chkPercent.Checked ? txtPercentA.Text : "0";
            dr["PrizePayment"] = chkPayment.Checked ? txtPaymentA.Text : "0";
            dr["PrizePaymentDaySupplier"] = chkPayment.Checked ? txtPaymentA.Text : "0";

            // The expiry and scope radio buttons share one group box, so at most one of them is
            // checked. The default row-of-goods choice leaves 0. For example, rdbExpire30 gives 7
            // and rdbExpire60 gives 3. This local value goes into the row, while the PrizeType
            // property is sent separately as @PrizeType.
            int prizetype=0;
            if (rdbAllOrder.Checked) prizetype = 1;
            else if (rdbAllSupplier.Checked) prizetype = 2;
            else if (rdbExpire30.Checked) prizetype = 7;
            else if (rdbExpire60.Checked) prizetype = 3;
            else if (rdbExpire60To90.Checked) prizetype = 4;
            else if (rdbExpire90To180.Checked) prizetype = 5;
            else if (rdbExpire180To360.Checked) prizetype = 6;

            dr["PrizePaymentType"] = prizetype; 
            // 0 when the count ratio is chosen, 1 when the percent ratio is chosen.
            dr["PrizeQtyType"] =rdbQty.Checked ? 0 : 1;


           
            // The row must be in dt before the parameters are built, because the whole table is
            // sent as @dtPrize.
            dt.Rows.Add(dr);
            SqlParameter[] param = new SqlParameter[6];
            for (int i = 0; i < param.Length; i++)
            {
                param[i] = new SqlParameter();
            }
            param[0].Value = dt;
            param[0].ParameterName = "@dtPrize";
            param[0].SqlDbType = SqlDbType.Structured;
            param[0].TypeName = "dbo.PromotionPrize";

            param[1].Value = ConditionID;
            param[1].ParameterName = "@ConditionID";
            param[1].SqlDbType = SqlDbType.Int;

            param[2].Value = this.PrizeType;
            param[2].ParameterName = "@PrizeType";
            param[2].SqlDbType = SqlDbType.Int;

            // Output parameter; its value is read back after the call to decide between closing
            // and rolling back the row.
            param[3].Value = 0;
            param[3].ParameterName = "@OK";
            param[3].SqlDbType = SqlDbType.Int;
            param[3].Direction = ParameterDirection.Output;

            param[4].Value = LevelID;
            param[4].ParameterName = "@LevelID";
            param[4].SqlDbType = SqlDbType.Int;

            param[5].Value = PromotionID;
            param[5].ParameterName = "@PromotionID";
            param[5].SqlDbType = SqlDbType.Int;

            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionPrize", param);
            // @OK is 0 when saving fails. The form then stays open and the row just added is
            // taken out of dt.
            if (int.Parse(param[3].Value.ToString()) == 0)
            {
                dt.Rows.Remove(dr);
                System.Windows.Forms.MessageBox.Show("خطا در ثبت");
            }
            else
            {


                this.Close();
            }

        }

        /// <summary>
        /// Closes without saving. dt keeps whatever rows it already had.
        /// </summary>
        private void uiButton2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Shared by all four check boxes. It recomputes every pair regardless of the sender, which
        /// is why Load can call it with null arguments. The hidden B boxes are toggled together
        /// with the A boxes.
        /// </summary>
        private void chkAmount_CheckedChanged(object sender, EventArgs e)
        {
            if (this.chkAmount.Checked)
            {
                this.txtAmountA.Enabled = true;
                this.txtAmountB.Enabled = true;
            }
            else
            {
                this.txtAmountA.Enabled = false;
                this.txtAmountB.Enabled = false;
            }
            if (this.chkQty.Checked)
            {

                txtQtyA.Enabled = true;
                txtQtyB.Enabled = true;
            }
            else
            {

                txtQtyA.Enabled = false;
                txtQtyB.Enabled = false;
            }
            if (this.chkPercent.Checked)
            {

                txtPercentA.Enabled = true;
                txtPercentB.Enabled = true;
            }
            else
            {

                txtPercentA.Enabled = false;
                txtPercentB.Enabled = false;
            }
            if (this.chkPayment.Checked)
            {

                txtPaymentA.Enabled = true;
                txtPaymentB.Enabled = true;
            }
            else
            {

                txtPaymentA.Enabled = false;
                txtPaymentB.Enabled = false;
            }




        }

        private void txtAmountA_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Lets through only the digits 0 to 9 (codes 48 to 57), the period (46) and backspace
            // (8). Any other typed key, such as the minus sign (45), is marked handled and never
            // reaches the box.
            if ((e.KeyChar < 48 || e.KeyChar > 57) && (e.KeyChar != 46 && e.KeyChar != 8)) e.Handled = true;
        }
    }
}
