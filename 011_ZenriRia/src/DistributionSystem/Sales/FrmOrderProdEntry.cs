/*
 * Runs a modal dialog for entering the quantity of one product on an order. The caller sets
 * prodid, prodname, InvCode, Stock, RealQty and BlockQty before showing it. On Load it fetches the
 * selling price, the second unit and its ratio, and the stock per expiry bucket, using SQL strings
 * built with the SqlText and SqlNumber helpers. OK turns the main and secondary quantities into
 * ProdQty using UnitsRatio, checks the total against stock when a real inventory is given, and
 * closes. The caller then reads ProdQty and ProdPrice.
 */
using ZenriRia.Properties;
using ZenriRia.DistributionSystem.Reports.Sales;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Sales
{
    public class FrmOrderProdEntry : Form
    {
        //------------------------------------------------------------------------------
        private decimal StockQty = 0;
        public decimal ProdQty { get; set; }
        public decimal BlockQty { get; set; }
        public decimal Stock { get; set; }
        public decimal RealQty { get; set; }
        public string InvCode { get; set; }
        public string ProdPrice { get; set; }
        /// <summary>
        /// Set only through the prodid setter, and must be set before Load because every query
        /// filters on it.
        /// </summary>
        private string _prodid;
        //------------------------------------------------------------------------------
        private IContainer components = null;
        private Label lblprodid;
        private Label lblprodname;
        private Label label3;
        private Label label4;
        private TextBox txtQty1;
        private TextBox txtQty2;
        private RadButton radButton7;
        private RadButton btnOk;
        private Label lblSecondUnit;
        private Label label1;
        private Label lblStockQty;
        private Label lblPrice;
        private Label label6;
        private Label lblBlock;
        private Label label5;
        private Label lblSaleQty;
        private Label label8;
        private Label lblRatio;
        private Label label2;
        private Label lblStockNormal;
        private Label lblStock90_180;
        private Label label10;
        private Label label11;
        private Label Label35;
        private Label label13;
        private Label lblStock60;
        private Label label15;
        private Label label7;
        //------------------------------------------------------------------------------
        public FrmOrderProdEntry()
        {
            InitializeComponent();
            // Load is wired here rather than in the designer, so properties assigned after
            // construction and before ShowDialog are already in place when the queries run.
            Load += new EventHandler(FrmOrderProdEntry_Load);
        }
        //------------------------------------------------------------------------------
        private static string SqlText(string value)
        {
            // Doubles single quotes so the value can sit inside a quoted SQL literal, for example
            // O'Neil becomes O''Neil; a null stays null and concatenates as empty.
            return value == null ? null : value.Replace("'", "''");
        }
        //------------------------------------------------------------------------------
        private static string SqlNumber(string value)
        {
            // Normalizes to an invariant decimal string, so "1,250.5" becomes "1250.5"; any text
            // that does not parse becomes "0", which keeps the SQL numeric.
            decimal number;
            return decimal.TryParse(value, NumberStyles.Number, CultureInfo.InvariantCulture, out number)
                ? number.ToString(CultureInfo.InvariantCulture)
                : "0";
        }
        //------------------------------------------------------------------------------
        private void FrmOrderProdEntry_Load(object sender, EventArgs e)
        {
            // "-1" marks that no specific inventory is chosen, so all three stock labels show zero
            // and StockQty is zero.
            if (InvCode == "-1")
            {
                StockQty = 0;
                lblStockQty.Text = "0";
                lblBlock.Text = "0";
                lblSaleQty.Text = "0";
            }
            else
            {
                StockQty = Stock;
                lblStockQty.Text = RealQty.ToString("n0");
                lblBlock.Text = BlockQty.ToString("n0");
                lblSaleQty.Text = Stock.ToString("n0");
            }

            // The right outer join still returns the GoodV row when no current price exists,
            // leaving Psprice null; Rows[0] expects the product code to be found in GoodV.
            DataTable Prc = Utility
                .DataAdapter
                ("declare @date int=(select dbo.Dton('" + (Utility.GetDateNow()) + "'))\r\n" +
                         "       SELECT GP.Psprice,CatClassCode " +
                         "FROM dbo.GetLastGPrice(@date) GP Right Outer Join  GoodV G WITH (NOLOCK) On GP.GoodCode=G.goodcode  " +
                         "WHERE G.GoodCode='" + SqlText(this._prodid) + "'");

            DataTable dt = new DataTable();
            ProdPrice = Prc.Rows[0]["Psprice"].ToString();
            // A null Psprice becomes "" through ToString. For class 1 this aborts the dialog with
            // a message and Close, and the return skips the remaining loads. Other classes
            // continue with price 0.
            if (ProdPrice == "" && (int)Prc.Rows[0]["CatClassCode"] == 1)
            {
                MessageBox.Show("برای کالای انتخابی قیمت فعال تعریف نشده است");
                Close();
                return;
            }
            ProdPrice = Prc.Rows[0]["Psprice"].ToString() == "" ? "0" : Prc.Rows[0]["Psprice"].ToString();
            lblPrice.Text = Utility.Seprator(decimal.Parse(ProdPrice));

            // Only goods with CatCode 11 supply a second unit and ratio; for others the two labels
            // keep their placeholder text.
            DataTable GG = Utility.DataAdapter
                (
                 "SELECT top 1 SecondUnit,UnitsRatio" +
                 " FROM dbo.Good WHERE CatCode=11 AND GoodCode='" + SqlText(this._prodid) + "'"
                );
            if (GG.Rows.Count > 0)
            {
                lblSecondUnit.Text = string.Format(GG.Rows[0]["SecondUnit"].ToString(), "{0:0,0}");
                lblRatio.Text = string.Format(GG.Rows[0]["UnitsRatio"].ToString(), "{0:0,0}");
            }
            // Class 1 reads stock split by TypeExp for the current financial year and the chosen
            // inventory. Any other class reads GoodStockS with TypeExp forced to 0, so only the
            // normal bucket gets a value.
            if ((int)Prc.Rows[0]["CatClassCode"] == 1)
            {
                string strsql = "";
                strsql = string.Format
                           (" DECLARE @FinancYear CHAR(5) =dbo.getFinancYear(dbo.SDateN(GETDATE()));\r\n" +
                           "                                SELECT    GExp.GoodCode,G.GoodName,G.Spec8,G.CountUnit, GExp.secondUnitStock, round(GExp.Stock,0) Stock, round(GExp.Price,0) StockPrice\r\n" +
                           "                                ,  isnull(GExp.TypeExp,0) as TypeExp\r\n" +
                           "                                FROM GoodStock_TypeExp GExp INNER JOIN GoodV G ON GExp.GoodCode = G.GoodCode \r\n" +
                           "                                WHERE GExp.Stock > 0 AND   GExp.FinancYear=@FinancYear AND   G.catClassCode =1 AND  GExp.InvCode = {0} AND GExp.GoodCode = '{1}' "
                            , SqlNumber(this.InvCode), SqlText(this._prodid));
                dt = Utility.DataAdapter(strsql);
            }
            else
            {
                string strsql = "";
                strsql = string.Format(" DECLARE @FinancYear CHAR(5) =dbo.getFinancYear(dbo.SDateN(GETDATE()));\r\n" +
                              "                                SELECT    GExp.GoodCode,G.GoodName,G.Spec8,G.CountUnit, 0 AS secondUnitStock, round(GExp.Stock,0) Stock, round(GExp.Stock,0) AS StockPrice\r\n" +
                              "                                ,  0 as TypeExp\r\n" +
                              "                                FROM dbo.GoodStockS GExp INNER JOIN GoodV G ON GExp.GoodCode = G.GoodCode \r\n" +
                              "                                WHERE isnull(GExp.Stock,0) > 0 AND   G.catClassCode = 5 AND    GExp.GoodCode = '{1}'  "
                              , SqlNumber(this.InvCode), SqlText(this._prodid));
                dt = Utility.DataAdapter(strsql);
            }
            if (dt.Rows.Count > 0)
            {
                foreach (DataRow dr in dt.Rows)
                {
                    // Buckets map as 0 to lblStockNormal, 3 to label13, 4 to label11 and 5 to
                    // lblStock90_180; other TypeExp values are ignored. A label whose bucket has
                    // no row keeps ". . .". The casts require integer and decimal column types.
                    if ((int)dr["TypeExp"] == 0)
                        lblStockNormal.Text = Math.Round(((decimal)dr["Stock"]), 0).ToString();
                    else if ((int)dr["TypeExp"] == 3)
                        label13.Text = Math.Round(((decimal)dr["Stock"]), 0).ToString();
                    else if ((int)dr["TypeExp"] == 4)
                        label11.Text = Math.Round(((decimal)dr["Stock"]), 0).ToString();
                    else if ((int)dr["TypeExp"] == 5)
                        lblStock90_180.Text = Math.Round(((decimal)dr["Stock"]), 0).ToString();
                }
            }
        }
       //------------------------------------------------------------------------------
        public string prodid
        {
            // Write-only; it stores the code used by every query and shows it in lblprodid.
            set
            {
                this._prodid = value;
                lblprodid.Text = value;
            }
        }
        //------------------------------------------------------------------------------
        public string prodname
        {
            set
            {
                 lblprodname.Text = value;
            } 
        }
        //------------------------------------------------------------------------------
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }
        //------------------------------------------------------------------------------
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Empty boxes count as zero, so entering only one unit works.
            string v1 = txtQty1.Text == "" ? "0" : txtQty1.Text;
            string v2 = txtQty2.Text == "" ? "0" : txtQty2.Text;
            // The database computes secondary times UnitsRatio plus main. For example, main 5,
            // secondary 2 and ratio 12 give 29.
            ProdQty = decimal.Parse(Utility
                .ReturnStrFromSql("SELECT " + SqlNumber(v2) + "*UnitsRatio+" + SqlNumber(v1) + " FROM dbo.Good WHERE   GoodCode='" + SqlText(this._prodid) + "'"));
            // The stock and zero checks apply only with a real inventory; with "-1" or "" any
            // total, including zero, is accepted and the form closes.
            if (InvCode != "-1" && InvCode != "")
            {
                // An excess resets ProdQty to zero and keeps the dialog open, so the caller never
                // reads an over-stock amount.
                if (ProdQty > StockQty)
                {
                    MessageBox.Show("موجودی کافی نمی باشد");
                    ProdQty = decimal.Zero;
                    return;
                }
                if (ProdQty == decimal.Zero)
                {
                    MessageBox.Show("مقدار را وارد نمایید");
                    return;
                }
            }
            Close();
        }
        //------------------------------------------------------------------------------
        private void txtQty1_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter in the main quantity moves focus to the next tab stop, which is txtQty2 by
            // TabIndex.
            if (e.KeyCode == Keys.Return)
            {
                SendKeys.Send("{Tab}");
            }
        }
        //------------------------------------------------------------------------------
        private void txtQty2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                // Enter in the secondary quantity submits directly, running the same checks as the
                // OK button.
                btnOk_Click(null, null);
            }
        }

        private void lblBlock_Click(object sender, EventArgs e)
        {
            // Opens the blocked-quantity detail for the same product and inventory; this label is
            // the only clickable one.
            FrmShowBlockQty frm = new FrmShowBlockQty();
            frm.GoodCode = this._prodid;
            frm.InvCode = this.InvCode;
            frm.ShowDialog();
        }

        private void txtQty1_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Lets through only the digits 0 to 9 and control characters such as Backspace, so
            // typed signs and decimal points are rejected.
            if ((e.KeyChar < '0' || e.KeyChar > '9') && !char.IsControl(e.KeyChar))
                e.Handled = true;
        }

        private void txtQty2_KeyPress(object sender, KeyPressEventArgs e)
        {
            if ((e.KeyChar < '0' || e.KeyChar > '9') && !char.IsControl(e.KeyChar))
                e.Handled = true;
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout: the form is right-to-left with ControlBox off, so the two buttons, a
        /// successful OK and a failed class-1 price check are the ways the code closes it.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblprodid = new Label();
            this.lblprodname = new Label();
            this.label3 = new Label();
            this.label4 = new Label();
            this.txtQty1 = new TextBox();
            this.txtQty2 = new TextBox();
            this.radButton7 = new RadButton();
            this.btnOk = new RadButton();
            this.lblSecondUnit = new Label();
            this.label1 = new Label();
            this.lblStockQty = new Label();
            this.lblPrice = new Label();
            this.label6 = new Label();
            this.lblBlock = new Label();
            this.label5 = new Label();
            this.lblSaleQty = new Label();
            this.label8 = new Label();
            this.lblRatio = new Label();
            this.label2 = new Label();
            this.lblStockNormal = new Label();
            this.lblStock90_180 = new Label();
            this.label10 = new Label();
            this.label11 = new Label();
            this.Label35 = new Label();
            this.label13 = new Label();
            this.lblStock60 = new Label();
            this.label15 = new Label();
            this.label7 = new Label();
            ((ISupportInitialize)(this.radButton7)).BeginInit();
            ((ISupportInitialize)(this.btnOk)).BeginInit();
            this.SuspendLayout();
            // 
            // lblprodid
            // 
            this.lblprodid.BorderStyle = BorderStyle.Fixed3D;
            this.lblprodid.Font = new Font("Tahoma", 12F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblprodid.Location = new Point(381, 10);
            this.lblprodid.Name = "lblprodid";
            this.lblprodid.Size = new Size(101, 24);
            this.lblprodid.TabIndex = 4;
            this.lblprodid.Text = ". . .";
            this.lblprodid.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblprodname
            // 
            this.lblprodname.BorderStyle = BorderStyle.Fixed3D;
            this.lblprodname.Font = new Font("Tahoma", 12F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblprodname.Location = new Point(7, 10);
            this.lblprodname.Name = "lblprodname";
            this.lblprodname.Size = new Size(369, 24);
            this.lblprodname.TabIndex = 5;
            this.lblprodname.Text = ". . .";
            this.lblprodname.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label3.Location = new Point(374, 237);
            this.label3.Name = "label3";
            this.label3.Size = new Size(75, 13);
            this.label3.TabIndex = 3;
            this.label3.Text = "مقدار فرعی :";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label4.Location = new Point(374, 208);
            this.label4.Name = "label4";
            this.label4.Size = new Size(74, 13);
            this.label4.TabIndex = 2;
            this.label4.Text = "مقدار اصلی :";
            // 
            // txtQty1
            // 
            this.txtQty1.Location = new Point(226, 205);
            this.txtQty1.Name = "txtQty1";
            this.txtQty1.Size = new Size(145, 21);
            this.txtQty1.TabIndex = 0;
            this.txtQty1.KeyDown += new KeyEventHandler(this.txtQty1_KeyDown);
            this.txtQty1.KeyPress += new KeyPressEventHandler(this.txtQty1_KeyPress);
            // 
            // txtQty2
            // 
            this.txtQty2.Location = new Point(226, 234);
            this.txtQty2.Name = "txtQty2";
            this.txtQty2.Size = new Size(145, 21);
            this.txtQty2.TabIndex = 1;
            this.txtQty2.KeyDown += new KeyEventHandler(this.txtQty2_KeyDown);
            this.txtQty2.KeyPress += new KeyPressEventHandler(this.txtQty2_KeyPress);
            // 
            // radButton7
            // 
            this.radButton7.Image = Resources.cancel;
            this.radButton7.ImageAlignment = ContentAlignment.MiddleCenter;
            this.radButton7.Location = new Point(15, 274);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new Size(147, 37);
            this.radButton7.TabIndex = 28;
            this.radButton7.Text = "انصراف";
            this.radButton7.TextAlignment = ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Image = Resources.ok;
            this.btnOk.ImageAlignment = ContentAlignment.MiddleCenter;
            this.btnOk.Location = new Point(292, 274);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(149, 37);
            this.btnOk.TabIndex = 27;
            this.btnOk.Text = "تایید";
            this.btnOk.TextAlignment = ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new EventHandler(this.btnOk_Click);
            // 
            // lblSecondUnit
            // 
            this.lblSecondUnit.Font = new Font("Tahoma", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblSecondUnit.Location = new Point(11, 220);
            this.lblSecondUnit.Name = "lblSecondUnit";
            this.lblSecondUnit.Size = new Size(95, 41);
            this.lblSecondUnit.TabIndex = 29;
            this.lblSecondUnit.Text = ". . .";
            this.lblSecondUnit.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label1
            // 
            this.label1.Font = new Font("Tahoma", 10F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label1.ForeColor = Color.SaddleBrown;
            this.label1.Location = new Point(318, 79);
            this.label1.Name = "label1";
            this.label1.Size = new Size(132, 21);
            this.label1.TabIndex = 30;
            this.label1.Text = "موجودی کف انبار :";
            this.label1.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblStockQty
            // 
            this.lblStockQty.BorderStyle = BorderStyle.Fixed3D;
            this.lblStockQty.Font = new Font("Tahoma", 10F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblStockQty.ForeColor = Color.SaddleBrown;
            this.lblStockQty.Location = new Point(194, 79);
            this.lblStockQty.Name = "lblStockQty";
            this.lblStockQty.Size = new Size(124, 24);
            this.lblStockQty.TabIndex = 31;
            this.lblStockQty.Text = ". . .";
            this.lblStockQty.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblPrice
            // 
            this.lblPrice.BorderStyle = BorderStyle.Fixed3D;
            this.lblPrice.Font = new Font("Tahoma", 11F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblPrice.ForeColor = Color.SaddleBrown;
            this.lblPrice.Location = new Point(168, 45);
            this.lblPrice.Name = "lblPrice";
            this.lblPrice.Size = new Size(200, 24);
            this.lblPrice.TabIndex = 33;
            this.lblPrice.Text = ". . .";
            this.lblPrice.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label6
            // 
            this.label6.Font = new Font("Tahoma", 11F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label6.ForeColor = Color.SaddleBrown;
            this.label6.Location = new Point(370, 45);
            this.label6.Name = "label6";
            this.label6.Size = new Size(104, 21);
            this.label6.TabIndex = 32;
            this.label6.Text = "فی فروش :";
            this.label6.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblBlock
            // 
            this.lblBlock.BorderStyle = BorderStyle.Fixed3D;
            this.lblBlock.Cursor = Cursors.Hand;
            this.lblBlock.Font = new Font("Tahoma", 10F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblBlock.ForeColor = Color.SaddleBrown;
            this.lblBlock.Location = new Point(12, 79);
            this.lblBlock.Name = "lblBlock";
            this.lblBlock.Size = new Size(124, 24);
            this.lblBlock.TabIndex = 35;
            this.lblBlock.Text = ". . .";
            this.lblBlock.TextAlign = ContentAlignment.MiddleCenter;
            this.lblBlock.Click += new EventHandler(this.lblBlock_Click);
            // 
            // label5
            // 
            this.label5.Font = new Font("Tahoma", 10F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label5.ForeColor = Color.SaddleBrown;
            this.label5.Location = new Point(138, 79);
            this.label5.Name = "label5";
            this.label5.Size = new Size(55, 21);
            this.label5.TabIndex = 34;
            this.label5.Text = "بلوکه :";
            this.label5.TextAlign = ContentAlignment.MiddleRight;
            // 
            // lblSaleQty
            // 
            this.lblSaleQty.BorderStyle = BorderStyle.Fixed3D;
            this.lblSaleQty.Font = new Font("Tahoma", 10F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblSaleQty.ForeColor = Color.Green;
            this.lblSaleQty.Location = new Point(12, 162);
            this.lblSaleQty.Name = "lblSaleQty";
            this.lblSaleQty.Size = new Size(124, 24);
            this.lblSaleQty.TabIndex = 37;
            this.lblSaleQty.Text = ". . .";
            this.lblSaleQty.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label8
            // 
            this.label8.Font = new Font("Tahoma", 10F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label8.ForeColor = Color.Green;
            this.label8.Location = new Point(138, 164);
            this.label8.Name = "label8";
            this.label8.Size = new Size(158, 21);
            this.label8.TabIndex = 36;
            this.label8.Text = "موجودی قابل فروش :";
            this.label8.TextAlign = ContentAlignment.MiddleRight;
            // 
            // lblRatio
            // 
            this.lblRatio.Font = new Font("Tahoma", 9F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblRatio.Location = new Point(113, 226);
            this.lblRatio.Name = "lblRatio";
            this.lblRatio.Size = new Size(52, 29);
            this.lblRatio.TabIndex = 38;
            this.lblRatio.Text = ". . .";
            this.lblRatio.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label2
            // 
            this.label2.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label2.ForeColor = Color.SaddleBrown;
            this.label2.Location = new Point(433, 130);
            this.label2.Name = "label2";
            this.label2.Size = new Size(54, 21);
            this.label2.TabIndex = 39;
            this.label2.Text = "عادی :";
            this.label2.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblStockNormal
            // 
            this.lblStockNormal.BorderStyle = BorderStyle.Fixed3D;
            this.lblStockNormal.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblStockNormal.ForeColor = Color.SaddleBrown;
            this.lblStockNormal.Location = new Point(374, 128);
            this.lblStockNormal.Name = "lblStockNormal";
            this.lblStockNormal.Size = new Size(60, 24);
            this.lblStockNormal.TabIndex = 40;
            this.lblStockNormal.Text = ". . .";
            this.lblStockNormal.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblStock90_180
            // 
            this.lblStock90_180.BorderStyle = BorderStyle.Fixed3D;
            this.lblStock90_180.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblStock90_180.ForeColor = Color.Green;
            this.lblStock90_180.Location = new Point(251, 127);
            this.lblStock90_180.Name = "lblStock90_180";
            this.lblStock90_180.Size = new Size(60, 24);
            this.lblStock90_180.TabIndex = 42;
            this.lblStock90_180.Text = ". . .";
            this.lblStock90_180.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label10
            // 
            this.label10.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label10.ForeColor = Color.Green;
            this.label10.Location = new Point(316, 129);
            this.label10.Name = "label10";
            this.label10.Size = new Size(54, 21);
            this.label10.TabIndex = 41;
            this.label10.Text = "90-180 :";
            this.label10.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label11
            // 
            this.label11.BorderStyle = BorderStyle.Fixed3D;
            this.label11.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label11.ForeColor = Color.Blue;
            this.label11.Location = new Point(127, 128);
            this.label11.Name = "label11";
            this.label11.Size = new Size(60, 24);
            this.label11.TabIndex = 44;
            this.label11.Text = ". . .";
            this.label11.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // Label35
            // 
            this.Label35.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.Label35.ForeColor = Color.Blue;
            this.Label35.Location = new Point(194, 129);
            this.Label35.Name = "Label35";
            this.Label35.Size = new Size(51, 21);
            this.Label35.TabIndex = 43;
            this.Label35.Text = "60-90 :";
            this.Label35.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label13
            // 
            this.label13.BorderStyle = BorderStyle.Fixed3D;
            this.label13.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label13.ForeColor = Color.Fuchsia;
            this.label13.Location = new Point(11, 126);
            this.label13.Name = "label13";
            this.label13.Size = new Size(60, 24);
            this.label13.TabIndex = 46;
            this.label13.Text = ". . .";
            this.label13.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // lblStock60
            // 
            this.lblStock60.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.lblStock60.ForeColor = Color.Fuchsia;
            this.lblStock60.Location = new Point(71, 128);
            this.lblStock60.Name = "lblStock60";
            this.lblStock60.Size = new Size(50, 21);
            this.lblStock60.TabIndex = 45;
            this.lblStock60.Text = "زیر60 :";
            this.lblStock60.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label15
            // 
            this.label15.BorderStyle = BorderStyle.Fixed3D;
            this.label15.Font = new Font("Tahoma", 12F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label15.Location = new Point(7, 45);
            this.label15.Name = "label15";
            this.label15.Size = new Size(110, 24);
            this.label15.TabIndex = 47;
            this.label15.Text = ". . .";
            this.label15.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // label7
            // 
            this.label7.Font = new Font("Arial", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(178)));
            this.label7.ForeColor = Color.SaddleBrown;
            this.label7.Location = new Point(391, 105);
            this.label7.Name = "label7";
            this.label7.Size = new Size(91, 21);
            this.label7.TabIndex = 48;
            this.label7.Text = "انقضا موجودی :";
            this.label7.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // FrmOrderProdEntry
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.LightBlue;
            this.ClientSize = new Size(487, 323);
            this.ControlBox = false;
            this.Controls.Add(this.label7);
            this.Controls.Add(this.label15);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.lblStock60);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.Label35);
            this.Controls.Add(this.lblStock90_180);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.lblStockNormal);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.lblRatio);
            this.Controls.Add(this.lblSaleQty);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.lblBlock);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.lblPrice);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.lblStockQty);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblSecondUnit);
            this.Controls.Add(this.radButton7);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.txtQty2);
            this.Controls.Add(this.txtQty1);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.lblprodname);
            this.Controls.Add(this.lblprodid);
            this.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = FormBorderStyle.Fixed3D;
            this.Name = "FrmOrderProdEntry";
            this.RightToLeft = RightToLeft.Yes;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "ثبت کالا";
            ((ISupportInitialize)(this.radButton7)).EndInit();
            ((ISupportInitialize)(this.btnOk)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
