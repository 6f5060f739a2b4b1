/*
 * Lets the user enter per-good condition and prize values in a grid and saves them all with one
 * stored-procedure call. On load, the grid lists goods in category 11 whose group Capacity equals
 * SupplierID. Each row has empty entry columns and an IsExist value taken from goods already in a
 * basket of any condition of PromotionID, and LoadingRow highlights those rows. On OK, qualifying
 * record rows are copied into a table-valued parameter and sent with PromotionID to
 * S_Ins_PromotionSimple. The procedure's output flag decides whether the form closes or shows the
 * returned message. Both properties are read only after the form loads, so they must be set before
 * it is shown.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Commercial
{
    public partial class FrmPromotionConditionSimpleEntry : Form
    {
        public FrmPromotionConditionSimpleEntry()
        {
            InitializeComponent();
            // The query runs in Load rather than in the constructor, so PromotionID and SupplierID
            // can be assigned after construction but before showing.
            this.Load += FrmPromotionConditionSimpleEntry_Load;
        }

        private void FrmPromotionConditionSimpleEntry_Load(object sender, EventArgs e)
        {
            // IsExist is the matching GoodCode from the subquery, or 0 when the good has no basket
            // row under this promotion. The entry columns start as null so the user fills them in
            // the grid.
            gridBasket.DataSource = Utility.DataAdapter(@"SELECT t1.GoodCode,t1.GoodName,null ConQty,null PrizeQty,null PrizeQtySupplier
            ,null PrizePayment,null PrizePaymentSupplier,isnull(tt.GoodCode,0) IsExist FROM GoodV t1  
            INNER JOIN dbo.GoodGroup t2 ON t1.GId=t2.GId 
left outer join (select distinct GoodCode from S_PromotionConditions c inner join S_PromotionConditionBasket b
on b.ConditionID=c.ConditionID where c.PromotionID=" + PromotionID + @" ) tt on tt.GoodCode=t1.GoodCode
            WHERE t1.CatCode=11  and t2.Capacity=" + SupplierID);
        }
        public int PromotionID { get; set; }

        /// <summary>
        /// Matched against GoodGroup.Capacity in the load query, so only goods in groups with that
        /// value are listed.
        /// </summary>
        public int SupplierID { get; set; }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Rows are filled by position (dr[0] to dr[9]) and sent as dbo.PromotionSimple, so
            // this column order has to line up with that table type.
            var dtProd = new DataTable();
            dtProd.Columns.Add("GoodCode");
            dtProd.Columns.Add("ConQty");
            dtProd.Columns.Add("PrizeAmount");
            dtProd.Columns.Add("PrizeAmountSupplier");
            dtProd.Columns.Add("PrizeQty");
            dtProd.Columns.Add("PrizeQtySupplier");
            dtProd.Columns.Add("PrizePercent");
            dtProd.Columns.Add("PrizePercentSupplier");
            dtProd.Columns.Add("PrizePayment");
            dtProd.Columns.Add("PrizePaymentDaySupplier");
            if (gridBasket.RowCount > 0)
            {
                for (int i = 0; i < gridBasket.RowCount; i++)
                {
                    // Skips non-record rows such as the total row switched on in the designer.
                    if (gridBasket.GetRow(i).RowType == RowType.Record)
                    {
                        // A row is kept when ConQty > 0 and either PrizeQty or PrizePayment > 0,
                        // with empty cells read as 0. For example, ConQty 10, PrizeQty empty and
                        // PrizePayment 5000 is kept, while ConQty 10 with both prizes empty is
                        // dropped.
                        if ((decimal.Parse((gridBasket.GetRow(i).Cells["ConQty"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["ConQty"].Value).ToString()) > 0) && (decimal.Parse((gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString()) > 0
                            || decimal.Parse((gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString()) > 0))
                        {
                            DataRow dr = dtProd.NewRow();
                            dr[0] = (gridBasket.GetRow(i).Cells["GoodCode"].Value).ToString();
                            dr[1] = (gridBasket.GetRow(i).Cells["ConQty"].Value).ToString();
                            // PrizeAmount and PrizeAmountSupplier are always sent as 0 from this
                            // form, as are the two percent columns.
                            dr[2] = 0;
                            dr[3] = 0;
                            if (decimal.Parse((gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString()) > 0)
                                dr[4] = (gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString();
                            else
                                dr[4] = null;
                            // With no supplier quantity entered, the supplier column falls back to
                            // PrizeQty. For example, PrizeQty 2 with PrizeQtySupplier empty sends
                            // 2 in both columns, and both stay null when PrizeQty is 0.
                            if (decimal.Parse((gridBasket.GetRow(i).Cells["PrizeQtySupplier"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizeQtySupplier"].Value).ToString()) > 0)
                                dr[5] = (gridBasket.GetRow(i).Cells["PrizeQtySupplier"].Value).ToString();
                            else
                            {

                                if (decimal.Parse((gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString()) > 0)
                                    dr[5] = (gridBasket.GetRow(i).Cells["PrizeQty"].Value).ToString();
                                else
                                    dr[5] = null;
                            }
                            dr[6] = 0;//PrizePercent
                            dr[7] = 0; //PrizePercentSupplier
                            if (decimal.Parse((gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString()) > 0)
                                dr[8] = (gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString();//PrizePayment
                            else
                                dr[8] = null;
                            // Same fallback as for quantities: an empty PrizePaymentSupplier takes
                            // PrizePayment's value, or stays null when that is 0 too.
                            if (decimal.Parse((gridBasket.GetRow(i).Cells["PrizePaymentSupplier"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizePaymentSupplier"].Value).ToString()) > 0)
                                dr[9] = (gridBasket.GetRow(i).Cells["PrizePaymentSupplier"].Value).ToString();//PrizePaymentSupplier
                            else
                            {
                                if (decimal.Parse((gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString() == "" ? "0" : (gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString()) > 0)
                                    dr[9] = (gridBasket.GetRow(i).Cells["PrizePayment"].Value).ToString();//PrizePaymentSupplier
                                else
                                    dr[9] = null;
                            }
                            dtProd.Rows.Add(dr);
                        }
                    }
                }
            }

            // Nothing is sent to the database when no row qualified.
            if (dtProd.Rows.Count == 0)
            {
                MessageBox.Show("هیچ شرطی تعریف نشده است");
                return;
            }


            DialogResult result = MessageBox.Show("آیا برای ثبت مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result == DialogResult.No)
            {
                return;
            }
            var Param = new SqlParameter[4];

            for (int i = 0; i < Param.Length; i++)
            {
                Param[i] = new SqlParameter();
            }

            Param[0].Value = dtProd;
            Param[0].ParameterName = "@dtProd";
            Param[0].SqlDbType = SqlDbType.Structured;
            Param[0].TypeName = "dbo.PromotionSimple";


            Param[1].Value = PromotionID;
            Param[1].ParameterName = "@PromotionID";
            Param[1].SqlDbType = SqlDbType.Int;

            // @OK and @ErrorMessage are outputs set by the procedure. Their initial values are
            // only placeholders, and the NVarChar output needs the explicit Size of 300 to receive
            // the text.
            Param[2].Value = 0;
            Param[2].ParameterName = "@OK";
            Param[2].SqlDbType = SqlDbType.Int;
            Param[2].Direction = ParameterDirection.Output;

            Param[3].Value = 0;
            Param[3].ParameterName = "@ErrorMessage";
            Param[3].SqlDbType = SqlDbType.NVarChar;
            Param[3].Direction = ParameterDirection.Output;
            Param[3].Size = 300;

            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionSimple", Param);
            // An @OK of 0 means the save failed. The form then stays open with the grid intact and
            // shows the procedure's message; any other value closes the form.
            if (int.Parse(Param[2].Value.ToString()) == 0)
            {
                MessageBox.Show(Param[3].Value.ToString());
            }
            else
            {
                this.Close();
            }


        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void gridBasket_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                // Any IsExist other than "0" marks a good already in a basket of this promotion.
                // Such rows are drawn bold in red on light green.
                if (e.Row.Cells["IsExist"].Value.ToString().Trim().Trim() != "0")
                {
                    var rowStyle = new GridEXFormatStyle();
                    rowStyle.ForeColor = Color.Red;
                    rowStyle.BackColor = Color.LightGreen;
                    rowStyle.FontBold = Janus.Windows.GridEX.TriState.True;
                    e.Row.RowStyle = rowStyle;
                }

            }
        }
    }
}
