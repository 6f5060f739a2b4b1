/*
 * Collects one promotion condition and its level, saves it through a stored procedure, and then
 * lets the user attach basket products and prizes to it. The caller sets PromotionID, ConditionID,
 * LevelID, SupplierID, IsNewLevel and the three stored choice codes before showing the form,
 * because Load reads them once. _IsNewLevel selects the mode. Mode 0 creates a new condition and
 * receives its ConditionID. Modes 1 and 2 add a level to an existing ConditionID. The basket and
 * prize groups stay disabled until the OK handler succeeds. The delete menus call S_Del_Promotion,
 * and a TypeID value picks whether a prize detail or a basket row is removed.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace ZenriRia.DistributionSystem.Commercial
{
    public partial class FrmPromotionConditionEntry : Form
    {
        /// <summary>
        /// Stored condition-type code: Load checks rdbQty when it is 1 and rdbAmount for any other
        /// value, matching the 1/2 codes the OK handler sends.
        /// </summary>
        private int _ConditionTypeID;

        private int _RatioID;

        private int _CalculateID;
        public int PromotionID { get; set; }
        public int ConditionID { get; set; }

        private int _levelid = 1;
        /// <summary>
        /// The setter also writes the number into lblLevel, so the label shows the designer
        /// placeholder until the first assignment through this property.
        /// </summary>
        public int LevelID
        {
            get
            {
                return _levelid;
            }

            set
            {
                _levelid = value;
                lblLevel.Text = value.ToString();
            }
        }

        /// <summary>
        /// Mode flag read by Load, the OK handler and the prize button. It controls which procedure
        /// runs, which parameters are outputs, and which controls are locked.
        /// </summary>
        private int _IsNewLevel = 0;

        /// <summary>
        /// Write-only, and it must be set before the form loads because Load branches on it only
        /// once.
        /// </summary>
        public int IsNewLevel
        {
            set
            {
                _IsNewLevel = value;
            }
        }

        /// <summary>
        /// A value of "0", a null value or a non-numeric value leaves the product picker
        /// unfiltered. Any other numeric value is appended to the picker's filter.
        /// </summary>
        public string SupplierID { get; set; }

        public DataTable dt;



        /// <summary>
        /// The Load handler is attached after InitializeComponent, so every control it touches
        /// already exists.
        /// </summary>
        public FrmPromotionConditionEntry()
        {
            InitializeComponent();
            this.Load += new EventHandler(FrmPromotionConditionEntry_Load);
        }
      

        /// <summary>
        /// Set-only input that Load consumes only in modes 1 and 2.
        /// </summary>
        public int ConditionTypeID
        {
            set
            {
                _ConditionTypeID = value;
            }
        }

        public int RatioID
        {
            set
            {
                _RatioID = value;
            }
        }

        public int CalculateID
        {
            set
            {
                _CalculateID = value;
            }
        }

        /// <summary>
        /// Modes 1 and 2 both reload the existing basket and restore all three radio pairs. Mode 1
        /// also locks those pairs, so only the amount can change. Mode 2 leaves them editable but
        /// disables the selective and basket prize options. Mode 0 keeps the designer defaults.
        /// </summary>
        void FrmPromotionConditionEntry_Load(object sender, EventArgs e)
        {
            if (_IsNewLevel == 1)
            {
                gridBasket.DataSource = GetBasket(ConditionID);

                rdbQty.Enabled = false;
                rdbAmount.Enabled = false;
                rdbLine.Enabled = false;
                rdbVolume.Enabled = false;
                rdbHar.Enabled = false;
                rdbBala.Enabled = false;

                if (_ConditionTypeID == 1)
                    rdbQty.Checked = true;
                else
                    rdbAmount.Checked = true;

                if (_RatioID == 1)
                    rdbHar.Checked = true;
                else
                    rdbBala.Checked = true;

                if (_CalculateID == 1)
                    rdbLine.Checked = true;
                else
                    rdbVolume.Checked = true;

            }

            else if (_IsNewLevel == 2)
            {
                gridBasket.DataSource = GetBasket(ConditionID);

                if (_ConditionTypeID == 1)
                    rdbQty.Checked = true;
                else
                    rdbAmount.Checked = true;

                if (_RatioID == 1)
                    rdbHar.Checked = true;
                else
                    rdbBala.Checked = true;

                if (_CalculateID == 1)
                    rdbLine.Checked = true;
                else
                    rdbVolume.Checked = true;

                rdbSelective.Enabled = false;
                rdbBasket.Enabled = false;
            }

            // Both groups need a saved ConditionID, so every mode locks them here and only a
            // successful save unlocks them.
            grpBasket.Enabled = false;
            grpPrize.Enabled = false;

        }

        private void uiButton1_Click(object sender, EventArgs e)
        {
            UC.FrmShowDataSelector f = new UC.FrmShowDataSelector();
            f.MultiSelect = true;

            long supplier;
            // For example, SupplierID "123" yields the filter " and t2.Capacity=123", while "0" or
            // "abc" yields an empty filter.
            if (SupplierID == "0" || !long.TryParse(SupplierID, out supplier)) f.StrWhere = "";
            else
            f.StrWhere = " and t2.Capacity=" + supplier;
            f.TName = UCSelector.TableMainName.Product;
            f.ShowDialog();
            // If the user cancels or selects nothing, nothing is sent to the database.
            if (f.DT == null || f.DT.Rows.Count == 0)
                return;
            System.Data.SqlClient.SqlParameter[] prm = new System.Data.SqlClient.SqlParameter[3];

            for (int i = 0; i < prm.Length; i++)
            {
                prm[i] = new System.Data.SqlClient.SqlParameter();

            }

            // The picker's DataTable must match the column layout of the dbo.ProductTableValue
            // table type for the structured parameter to bind.
            prm[0].Value = f.DT;
            prm[0].ParameterName = "@dtProd";
            prm[0].SqlDbType = System.Data.SqlDbType.Structured;
            prm[0].TypeName = "dbo.ProductTableValue";

            prm[1].Value = ConditionID;
            prm[1].ParameterName = "@ConditionID";
            prm[1].SqlDbType = System.Data.SqlDbType.Int;

            prm[2].Value = 0;
            prm[2].ParameterName = "@OK";
            prm[2].SqlDbType = System.Data.SqlDbType.Int;
            prm[2].Direction = ParameterDirection.Output;

            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionConditionBasket", prm);

            // The output value can only be read after ExecuteNonQuery has returned.
            if (int.Parse(prm[2].Value.ToString()) == 0)
            {
                MessageBox.Show("خطا در ثبت");
            }
            else
            {
                gridBasket.DataSource = GetBasket(ConditionID);

            }

            
        }

        /// <summary>
        /// Joins the basket rows to Good on GoodCode and keeps only rows whose CatCode is 11. RegID
        /// feeds the basket delete handler, and GoodCode and GoodName feed the prize button.
        /// </summary>
        private System.Data.DataTable GetBasket(int ConditionID)
        {
            return Utility.DataAdapter("SELECT       b.ConditionID, b.RegID, b.GoodCode, b.Amount, p.GoodName, p.CatCode\r\nFROM            S_PromotionConditionBasket AS b INNER JOIN\r\n                         Good AS p ON b.GoodCode = p.GoodCode\r\nWHERE        (p.CatCode = 11) AND (b.ConditionID = " + ConditionID + ")");
        }

        /// <summary>
        /// All three prize forms are created, but only the one matching the checked radio is shown.
        /// rdbProd opens FrmPromotionPrizeEntry with PrizeType 1, or 4 in mode 2. rdbSelective
        /// opens FrmPromotionPrizeSelectiveEntry with PrizeType 2. rdbBasket opens
        /// FrmPromotionPrizeVolumeEntry with PrizeType 3.
        /// </summary>
        private void uiButton3_Click(object sender, EventArgs e)
        {
            FrmPromotionPrizeEntry f = new FrmPromotionPrizeEntry();
            FrmPromotionPrizeVolumeEntry f2 = new FrmPromotionPrizeVolumeEntry();
            FrmPromotionPrizeSelectiveEntry f3 = new FrmPromotionPrizeSelectiveEntry();
            int prizeT = 0;

            if (rdbProd.Checked)
            {
                if (_IsNewLevel == 2)
                {
                    prizeT = 4;
                }
                else
                {
                    prizeT = 1;
                }
                f.PrizeType = prizeT;
                f.ConditionID = this.ConditionID;
                f.PromotionID = this.PromotionID;
                f.LevelID = this.LevelID;

                // The current basket row supplies the default product, and a null value becomes an
                // empty string.
                f.GoodCode = gridBasket.GetValue("GoodCode") == null ? "" : gridBasket.GetValue("GoodCode").ToString();
                f.GoodName = gridBasket.GetValue("GoodName") == null ? "" : gridBasket.GetValue("GoodName").ToString();


                f.ShowDialog();
            }
            else if (rdbSelective.Checked)
            {
                prizeT = 2;
                f3.PrizeType = prizeT;
                f3.ConditionID = this.ConditionID;
                f3.PromotionID = this.PromotionID;

                f3.GoodCode = gridBasket.GetValue("GoodCode") == null ? "" : gridBasket.GetValue("GoodCode").ToString();
                f3.GoodName = gridBasket.GetValue("GoodName") == null ? "" : gridBasket.GetValue("GoodName").ToString();

                f3.LevelID = LevelID;
                f3.ShowDialog();
            }
            else if (rdbBasket.Checked)
            {
                prizeT = 3;

                f2.PrizeType = prizeT;
                f2.ConditionID = this.ConditionID;
                f2.PromotionID = this.PromotionID;

                f2.GoodCode = gridBasket.GetValue("GoodCode") == null ? "" : gridBasket.GetValue("GoodCode").ToString();
                f2.GoodName = gridBasket.GetValue("GoodName") == null ? "" : gridBasket.GetValue("GoodName").ToString();

                f2.LevelID = LevelID;
                f2.ShowDialog();
            }

            // The prize grid is reloaded after the dialog closes, whatever the dialog returned.
            gridPrize.DataSource = GetPrize(ConditionID);
        }

        /// <summary>
        /// Prize headers are inner-joined to their details and left-joined to Good, so detail rows
        /// without a product still appear under the fallback name. PrizePaymentDay combines the day
        /// count with a label chosen by PrizePaymenttype codes 1 to 7. The rows are filtered by
        /// ConditionID and the current LevelID.
        /// </summary>
        private System.Data.DataTable GetPrize(int ConditionID)
        {
            return Utility.DataAdapter("SELECT      h.ConditionID, h.PrizeID, h.PrizeType, d.PrizeAmount, d.PrizeAmountSupplier, d.PrizeQty, d.PrizeQtySupplier, d.PrizePercent, \r\n                         d.PrizePercentSupplier,  cast(d.PrizePaymentDay as varchar(4))\r\n\t\t\t+(case d.PrizePaymenttype when 1 then N'فرجه کل کالاهای فاکتور' when 2 then  N'فرجه کل کالاهای تامین کننده' WHEN 7 THEN N' انقضا زیر 30 روز' WHEN 3 THEN  N' انقضا 30 تا 60 روز ' WHEN 4 THEN  N' انقضا 60 تا 90 روز ' WHEN 5 THEN  N' انقضا 90 تا 180 روز' WHEN 6 THEN  N' انقضا 180 تا 365 روز'  else '' end)PrizePaymentDay, d.PrizePaymentDaySupplier, d.PrizeDetailID,d.GoodCode,isnull(p.GoodName,N'تخفیف ریالی یا مدت وصول')GoodName\r\nFROM            S_PromotionPrizeHeader AS h INNER JOIN\r\n                         S_PromotionPrizeDetails AS d ON h.PrizeID = d.PrizeID  left outer JOIN\r\n                         Good AS p ON d.GoodCode = p.GoodCode\r\nWHERE        (h.ConditionID = " + ConditionID + ") and  (h.LevelID = " + LevelID + ")");
        }

        private void حذفToolStripMenuItem_Click(object sender, EventArgs e)
        {
            DialogResult result = MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result == DialogResult.No)
            {
            }
            else
            {
                // This ten-parameter layout matches the basket delete handler. Only @PrizeID,
                // @RegID and @TypeID differ between the two.
                System.Data.SqlClient.SqlParameter[] prm = new System.Data.SqlClient.SqlParameter[10];

                for (int i = 0; i < prm.Length; i++)
                {
                    prm[i] = new System.Data.SqlClient.SqlParameter();

                }
                prm[0].Value = 0;
                prm[0].ParameterName = "@PromotionID";
                prm[0].SqlDbType = System.Data.SqlDbType.Int;

                prm[1].Value = 0;
                prm[1].ParameterName = "@ConditionID";
                prm[1].SqlDbType = System.Data.SqlDbType.Int;

                // If there is no current prize row, the handler returns before any database call.
                if (gridPrize.GetValue("PrizeID") == null || gridPrize.GetValue("PrizeDetailID") == null) return;
                prm[2].Value = gridPrize.GetValue("PrizeID").ToString();
                prm[2].ParameterName = "@PrizeID";
                prm[2].SqlDbType = System.Data.SqlDbType.Int;

                prm[3].Value = 0;
                prm[3].ParameterName = "@OK";
                prm[3].SqlDbType = System.Data.SqlDbType.Int;
                prm[3].Direction = ParameterDirection.Output;

                prm[4].Value = gridPrize.GetValue("PrizeDetailID").ToString();
                prm[4].ParameterName = "@RegID";
                prm[4].SqlDbType = System.Data.SqlDbType.Int;

                prm[5].Value = 0;
                prm[5].ParameterName = "@PGroupID";
                prm[5].SqlDbType = System.Data.SqlDbType.Int;

                prm[6].Value = 0;
                prm[6].ParameterName = "@PCode";
                prm[6].SqlDbType = System.Data.SqlDbType.Int;

                prm[7].Value = 1;
                prm[7].ParameterName = "@TypeID";
                prm[7].SqlDbType = System.Data.SqlDbType.Int;

                prm[8].Value = 0;
                prm[8].ParameterName = "@ErrorMessage";
                prm[8].SqlDbType = System.Data.SqlDbType.NVarChar;
                prm[8].Direction = ParameterDirection.Output;
                prm[8].Size = 300;

                prm[9].Value = 0;
                prm[9].ParameterName = "@LevelID";
                prm[9].SqlDbType = System.Data.SqlDbType.Int;

                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", prm);

                // An @OK output of 0 shows the procedure's @ErrorMessage text, and the grid is
                // left as it was.
                if (int.Parse(prm[3].Value.ToString()) == 0)
                {
                    MessageBox.Show(prm[8].Value.ToString());
                }
                else
                {
                    gridPrize.DataSource = GetPrize(ConditionID);
                }
            }
        }

        

        /// <summary>
        /// Requires a non-empty amount, then saves the condition. In mode 0 it calls
        /// S_Ins_PromotionCondition. In modes 1 and 2 it calls S_Ins_PromotionConditionNewLevel.
        /// </summary>
        private void uiButton4_Click(object sender, EventArgs e)
        {
            if (txtConditionAmount.Text == "")
            {
                MessageBox.Show("مقدار شرط را وارد کنید");
                txtConditionAmount.Focus();
            }

            else
            {
                System.Data.SqlClient.SqlParameter[] prm = new System.Data.SqlClient.SqlParameter[10];

                for (int i = 0; i < prm.Length; i++)
                {
                    prm[i] = new System.Data.SqlClient.SqlParameter();

                }

                prm[0].Value = PromotionID;
                prm[0].ParameterName = "@PromotionID";
                prm[0].SqlDbType = SqlDbType.Int;

                // Each radio pair is encoded as 1 or 2, the same codes Load uses to restore the
                // choices.
                prm[1].Value = (rdbQty.Checked) ? 1 : 2;
                prm[1].ParameterName = "@ConditionType";
                prm[1].SqlDbType = SqlDbType.Int;

                prm[2].Value = (rdbLine.Checked) ? 1 : 2;
                prm[2].ParameterName = "@CalculateID";
                prm[2].SqlDbType = SqlDbType.Int;


                prm[3].Value = 0;
                prm[3].ParameterName = "@OK";
                prm[3].SqlDbType = SqlDbType.Int;
                prm[3].Direction = ParameterDirection.Output;

                // KeyPress allows only digits and TextChanged inserts commas, so stripping commas
                // leaves a digit string; for example, "1,500,000" becomes "1500000" for the BigInt
                // parameter.
                prm[4].Value = txtConditionAmount.Text.Replace(",", "");
                prm[4].ParameterName = "@Amount";
                prm[4].SqlDbType = SqlDbType.BigInt;

                prm[5].Value = _levelid;
                prm[5].ParameterName = "@LevelID";
                prm[5].SqlDbType = SqlDbType.Int;
                // In mode 1 the procedure returns the new level number.
                if (_IsNewLevel == 1) prm[5].Direction = ParameterDirection.Output;

                prm[6].Value = this.ConditionID;
                prm[6].ParameterName = "@ConditionID";
                prm[6].SqlDbType = SqlDbType.Int;
                // In mode 0 the procedure returns the new condition id. In modes 1 and 2 the
                // existing ConditionID is passed in.
                if (_IsNewLevel == 0) prm[6].Direction = ParameterDirection.Output;

                prm[7].Value = 0;
                prm[7].ParameterName = "@ErrorMessage";
                prm[7].SqlDbType = SqlDbType.NVarChar;
                prm[7].Direction = ParameterDirection.Output;
                prm[7].Size = 300;

                prm[8].Value = (rdbHar.Checked) ? 1 : 2;
                prm[8].ParameterName = "@RatioID";
                prm[8].SqlDbType = SqlDbType.Int;

                // @ConSelective is 1 only in mode 2.
                if (_IsNewLevel == 2)
                {
                    prm[9].Value = 1;
                }
                else
                {
                    prm[9].Value = 0;
                }

                prm[9].ParameterName = "@ConSelective";
                prm[9].SqlDbType = SqlDbType.Int;



                if (_IsNewLevel >= 1)
                {
                    Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionConditionNewLevel", prm);
                }
                else
                {
                    Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionCondition", prm);
                }

                // On failure the form shows the error and leaves OK enabled, so the user can
                // correct the input and save again.
                if (int.Parse(prm[3].Value.ToString()) == 0)
                {
                    MessageBox.Show(prm[7].Value.ToString());
                }

                else
                {
                    // Mode 0 stores the new ConditionID so later basket and prize calls use it.
                    // The other modes assign LevelID through the setter to refresh lblLevel. In
                    // mode 2 @LevelID was an input, so its value comes back unchanged.
                    if (_IsNewLevel == 0)
                    {
                        ConditionID = int.Parse(prm[6].Value.ToString());
                    }
                    else
                    {
                        LevelID = int.Parse(prm[5].Value.ToString());
                    }

                    // A volume condition never gets a basket, so only the prize group opens.
                    if (rdbVolume.Checked)
                    {
                        grpBasket.Enabled = false;
                        grpPrize.Enabled = true;
                    }
                    else
                    {
                        // The basket becomes editable only for a newly created condition. In modes
                        // 1 and 2 the basket loaded in Load stays read-only.
                        if (_IsNewLevel == 0) grpBasket.Enabled = true;
                        grpPrize.Enabled = true;
                    }

                    // Mode 2 re-locks the basket and keeps only the line-product prize option,
                    // which the prize button maps to PrizeType 4.
                    if (_IsNewLevel == 2)
                    {
                        grpBasket.Enabled = false;
                        rdbSelective.Enabled = false;
                        rdbBasket.Enabled = false;
                    }

                    // Disabling OK after a success means each form instance saves at most one
                    // condition or level.
                    btnOk.Enabled = false;
                }
            }
        }

        private void uiButton2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Asks for confirmation, then deletes the selected basket row through S_Del_Promotion with
        /// TypeID 3 and the row's RegID. A successful call reloads the basket grid.
        /// </summary>
        private void حذفToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            DialogResult result = MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result == DialogResult.No)
            {
            }
            else
            {
                System.Data.SqlClient.SqlParameter[] prm = new System.Data.SqlClient.SqlParameter[10];

                for (int i = 0; i < prm.Length; i++)
                {
                    prm[i] = new System.Data.SqlClient.SqlParameter();

                }
                prm[0].Value = 0;
                prm[0].ParameterName = "@PromotionID";
                prm[0].SqlDbType = System.Data.SqlDbType.Int;

                prm[1].Value = 0;
                prm[1].ParameterName = "@ConditionID";
                prm[1].SqlDbType = System.Data.SqlDbType.Int;

                prm[2].Value = 0;
                prm[2].ParameterName = "@PrizeID";
                prm[2].SqlDbType = System.Data.SqlDbType.Int;

                prm[3].Value = 0;
                prm[3].ParameterName = "@OK";
                prm[3].SqlDbType = System.Data.SqlDbType.Int;
                prm[3].Direction = ParameterDirection.Output;

                // If there is no current basket row, the handler returns before any database call.
                if (gridBasket.GetValue("RegID") == null) return;
                prm[4].Value = gridBasket.GetValue("RegID").ToString();
                prm[4].ParameterName = "@RegID";
                prm[4].SqlDbType = System.Data.SqlDbType.Int;

                prm[5].Value = 0;
                prm[5].ParameterName = "@PGroupID";
                prm[5].SqlDbType = System.Data.SqlDbType.Int;

                prm[6].Value = 0;
                prm[6].ParameterName = "@PCode";
                prm[6].SqlDbType = System.Data.SqlDbType.Int;

                prm[7].Value = 3;
                prm[7].ParameterName = "@TypeID";
                prm[7].SqlDbType = System.Data.SqlDbType.Int;

                prm[8].Value = 0;
                prm[8].ParameterName = "@ErrorMessage";
                prm[8].SqlDbType = System.Data.SqlDbType.NVarChar;
                prm[8].Direction = ParameterDirection.Output;
                prm[8].Size = 300;

                prm[9].Value = 0;
                prm[9].ParameterName = "@LevelID";
                prm[9].SqlDbType = System.Data.SqlDbType.Int;

                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", prm);

                if (int.Parse(prm[3].Value.ToString()) == 0)
                {
                    MessageBox.Show(prm[8].Value.ToString());
                }
                else
                {
                    gridBasket.DataSource = GetBasket(ConditionID);
                }
            }
        }

        /// <summary>
        /// Blocks every printable character except the digits 0 to 9. Control keys such as
        /// Backspace still work, so commas reach the box only through the TextChanged handler.
        /// </summary>
        private void txtConditionAmount_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (!char.IsControl(e.KeyChar) && (e.KeyChar < '0' || e.KeyChar > '9'))
                e.Handled = true;
        }

        /// <summary>
        /// Reformats the amount with thousands separators as the user types; for example, "1234567"
        /// becomes "1,234,567". Text that does not parse as ulong, such as an empty box, is left as
        /// it is. A lone "0" formats to an empty string, which the OK handler then reports as
        /// missing.
        /// </summary>
        private void txtConditionAmount_TextChanged(object sender, EventArgs e)
        {
            try
            {
                var text = txtConditionAmount.Text.Replace(",", "");

                ulong number;
                if (ulong.TryParse(text, out number))
                {
                    // The handler is detached before the Text assignment so that setting Text does
                    // not run this handler again, and it is reattached afterwards.
                    txtConditionAmount.TextChanged -= txtConditionAmount_TextChanged;
                    txtConditionAmount.Text = String.Format("{0:#,#}", number);
                    // Moves the caret to the end of the text, because the newly assigned text
                    // would otherwise reset the caret position.
                    txtConditionAmount.SelectionStart = txtConditionAmount.Text.Length;
                    txtConditionAmount.TextChanged += txtConditionAmount_TextChanged;
                }
            }
            catch (Exception)
            { }
        }





    }
}
