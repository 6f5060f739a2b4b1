// A customer request without stock control (not shipped): header in GRDBHeaderTemp (TypeNo 1805), lines in GoodRDBaseTemp; showtype 1 new, 2 edit, 3 view.
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using JMPUB;

namespace ZenriRia.DistributionSystem.Sales
{
    /// <summary>
    /// Callers set showtype, orderid and the selector properties before showing the dialog, because
    /// OnLoad reads them to decide whether to load an existing header and its lines.
    /// </summary>
    public class FrmOrderTempEntry : Form
    {
        readonly UCSelector ucDS = new UCSelector { TableName = UCSelector.TableMainName.Distribution }, ucCustomer = new UCSelector { TableName = UCSelector.TableMainName.Customer }, ucVisitor = new UCSelector { TableName = UCSelector.TableMainName.Visitor };
        readonly IDMCalendar orderDate = new IDMCalendar();
        readonly ComboBox cmbType = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Width = 150 };
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, RowHeadersVisible = false };
        readonly Button btnAdd = new Button { Text = "افزودن کالا", AutoSize = true }, btnOk = new Button { Text = "ثبت", AutoSize = true };
        readonly DataTable lines = new DataTable();
        /// <summary>
        /// The FinancYear read from the loaded header; on an edit, Save uses it instead of taking
        /// the year from the date, so changing the date keeps the request under its original year
        /// and number.
        /// </summary>
        string headFy;
        public int showtype { get; set; } = 1;
        public int orderid { get; set; }
        /// <summary>
        /// The request number within TypeNo 1805 and its financial year: read from the header in
        /// OnLoad for an edit, or set from the newly generated number in Save.
        /// </summary>
        public int RDBaseNo { get; set; }
        public string OrderDate { get; set; }
        public int BaseDate { get; set; }
        /// <summary>
        /// These write-only properties forward straight to the selectors, so a caller can fill in
        /// the centre, customer and visitor before the form loads.
        /// </summary>
        public string DSID { set { ucDS.ID = value; } }
        public string DSName { set { ucDS.Value = value; } }
        public string Customer { set { ucCustomer.ID = value; } }
        public string CustomerName { set { ucCustomer.Value = value; } }
        public string VisitorID { set { ucVisitor.ID = value; } }
        public string VisitorName { set { ucVisitor.Value = value; } }

        public FrmOrderTempEntry()
        {
            Text = "درخواست مشتری (پیش فاکتور)";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(900, 560);
            FlowLayoutPanel top = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true };
            top.Controls.AddRange(new Control[] { new Label { Text = "مرکز توزیع:", AutoSize = true }, ucDS, new Label { Text = "مشتری:", AutoSize = true }, ucCustomer,
                new Label { Text = "ویزیتور:", AutoSize = true }, ucVisitor, new Label { Text = "تاریخ:", AutoSize = true }, orderDate, new Label { Text = "نوع:", AutoSize = true }, cmbType, btnAdd, btnOk });
            Controls.Add(grid);
            Controls.Add(top);
            // Amount and Fee are decimal, so grid edits are parsed as numbers and reach the INSERT
            // parameters as decimals; the two code and name columns stay strings.
            lines.Columns.Add("GoodCode"); lines.Columns.Add("GoodName");
            lines.Columns.Add("Amount", typeof(decimal)); lines.Columns.Add("Fee", typeof(decimal));
            grid.DataSource = lines;
            btnAdd.Click += (s, e) => AddGoods();
            btnOk.Click += (s, e) => Save();
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // The types offered are the TypeGroups that TypeGroupsAccess lists for TypeNo 1805
            // with TypeMode 1; the chosen TGCode is saved on the header.
            cmbType.DataSource = Utility.DataAdapter("SELECT TG.TGCode,TGname FROM dbo.TypeGroupsAccess TGA INNER JOIN dbo.TypeGroups TG ON TGA.TGCode = TG.TGCode  WHERE  TypeNo = 1805 AND TypeMode = 1");
            cmbType.ValueMember = "TGCode";
            cmbType.DisplayMember = "TGname";
            grid.Columns["GoodCode"].ReadOnly = grid.Columns["GoodName"].ReadOnly = true;
            // A new request stops here, with no lines and every control enabled.
            if (showtype == 1) return;
            DataTable h = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, "SELECT TypeNo, FinancYear, RDBaseNo, StrDate, TGCode FROM dbo.GRDBHeaderTemp WHERE idGRDB = @id", new SqlParameter("@id", orderid)).Tables[0];
            // If orderid matches no header, loading stops and the controls stay enabled as for a
            // new request.
            if (h.Rows.Count == 0) return;
            RDBaseNo = Convert.ToInt32(h.Rows[0]["RDBaseNo"]);
            headFy = h.Rows[0]["FinancYear"].ToString();
            orderDate.TextDate = h.Rows[0]["StrDate"].ToString();
            cmbType.SelectedValue = h.Rows[0]["TGCode"];
            // Lines are matched to the header by TypeNo, FinancYear and RDBaseNo; Rows.Add relies
            // on the selected order GoodCode, GoodName, Amount, Fee matching the column order of
            // lines.
            foreach (DataRow r in Utility.ExecuteDataset(Utility.cnn, CommandType.Text, @"SELECT b.GoodCode, g.GoodName, b.Amount, b.Fee FROM dbo.GoodRDBaseTemp b INNER JOIN dbo.Good g ON g.GoodCode = b.GoodCode
WHERE b.TypeNo = @TypeNo AND b.FinancYear = @FinancYear AND b.RDBaseNo = @RDBaseNo", new SqlParameter("@TypeNo", h.Rows[0]["TypeNo"]), new SqlParameter("@FinancYear", h.Rows[0]["FinancYear"]), new SqlParameter("@RDBaseNo", RDBaseNo)).Tables[0].Rows)
                lines.Rows.Add(r.ItemArray);
            // The centre, customer and visitor are locked after creation, because the edit UPDATE
            // in Save never writes them; only the date, the type and the lines can change.
            ucDS.Enabled = ucCustomer.Enabled = ucVisitor.Enabled = showtype == 1;
            grid.ReadOnly = showtype == 3;
            btnAdd.Enabled = btnOk.Enabled = showtype != 3;
        }

        // Picked goods come in with quantity 1 and their last sale price.
        void AddGoods()
        {
            ZenriRia.UC.FrmShowDataSelector f = new ZenriRia.UC.FrmShowDataSelector { MultiSelect = true, StrWhere = "", TName = UCSelector.TableMainName.Product };
            f.ShowDialog();
            if (f.DT == null) return;
            foreach (DataRow r in f.DT.Rows)
            {
                // A good already among the lines is skipped, so picking it again keeps its current
                // quantity and price.
                if (lines.Rows.Cast<DataRow>().Any(l => l["GoodCode"].ToString() == r["ID"].ToString())) continue;
                // The price is Psprice from dbo.GetLastGPrice for the date currently in the
                // calendar, so goods picked before the date is set are priced for whatever date it
                // shows.
                object fee = Utility.ExecuteScalar(Utility.cnn, CommandType.Text, "SELECT TOP 1 Psprice FROM dbo.GetLastGPrice(dbo.Dton(@Date)) WHERE GoodCode = @GoodCode", new SqlParameter("@Date", orderDate.TextDate), new SqlParameter("@GoodCode", r["ID"]));
                // A missing price comes back as null or DBNull and becomes 0, e.g. a good with no
                // price history is added as quantity 1 at fee 0.
                lines.Rows.Add(r["ID"], r["Value"], 1m, fee == null || fee is DBNull ? 0m : Convert.ToDecimal(fee));
            }
        }

        void Save()
        {
            grid.EndEdit();
            // A selector ID of "-1" is taken to mean nothing is chosen.
            if (ucDS.ID == "-1" || ucCustomer.ID == "-1" || ucVisitor.ID == "-1" || cmbType.SelectedValue == null) { MessageBox.Show("مرکز توزیع، مشتری، ویزیتور و نوع را انتخاب نمایید"); return; }
            if (lines.Rows.Count == 0) { MessageBox.Show("کالایی انتخاب نشده است"); return; }
            // For a new request the financial year is the first four characters of the yyyy/mm/dd
            // date, i.e. its year part; an edit keeps headFy from the loaded header.
            string date = orderDate.TextDate, fy = showtype == 1 ? date.Substring(0, 4) : headFy;
            SqlConnection cn = Utility.cnn;
            if (cn.State != ConnectionState.Open) cn.Open();
            using (SqlTransaction tr = cn.BeginTransaction())
            {
                if (showtype == 1)
                {
                    // The next number is the highest RDBaseNo of type 1805 in that year plus one,
                    // or 1 when the year has none; SELECT @No hands it back so the line inserts
                    // below can use it.
                    SqlCommand head = new SqlCommand(@"DECLARE @No int = (SELECT ISNULL(MAX(RDBaseNo), 0) + 1 FROM dbo.GRDBHeaderTemp WHERE TypeNo = 1805 AND FinancYear = @FinancYear);
INSERT INTO dbo.GRDBHeaderTemp (TypeNo, FinancYear, RDBaseNo, StrDate, BaseDate, InvCode, DetailCode1, DetailCode2, TGCode, UserCode, [Time])
VALUES (1805, @FinancYear, @No, @StrDate, dbo.Dton(@StrDate), @InvCode, @DetailCode1, @DetailCode2, @TGCode, @UserCode, CONVERT(varchar(8), GETDATE(), 108));
SELECT @No", cn, tr);
                    head.Parameters.AddRange(new[] { new SqlParameter("@FinancYear", fy), new SqlParameter("@StrDate", date), new SqlParameter("@InvCode", ucDS.ID), new SqlParameter("@DetailCode1", ucCustomer.ID),
                        new SqlParameter("@DetailCode2", ucVisitor.ID), new SqlParameter("@TGCode", cmbType.SelectedValue), new SqlParameter("@UserCode", Pub1.MyUserCode) });
                    RDBaseNo = Convert.ToInt32(head.ExecuteScalar());
                }
                else
                {
                    // An edit rewrites only the date, BaseDate and type on the header, then
                    // deletes all the request's lines so the loop below writes the grid's rows as
                    // the complete new set.
                    Utility.ExecuteNonQueryWithTrans(cn, CommandType.Text, @"UPDATE dbo.GRDBHeaderTemp SET StrDate = @StrDate, BaseDate = dbo.Dton(@StrDate), TGCode = @TGCode WHERE idGRDB = @id;
DELETE FROM dbo.GoodRDBaseTemp WHERE TypeNo = 1805 AND FinancYear = @FinancYear AND RDBaseNo = @RDBaseNo", tr,
                        new SqlParameter("@StrDate", date), new SqlParameter("@TGCode", cmbType.SelectedValue), new SqlParameter("@id", orderid), new SqlParameter("@FinancYear", fy), new SqlParameter("@RDBaseNo", RDBaseNo));
                }
                // Both paths meet here, with fy and RDBaseNo naming the header; every line is
                // written with CompFlag 0.
                foreach (DataRow r in lines.Rows)
                    Utility.ExecuteNonQueryWithTrans(cn, CommandType.Text, "INSERT INTO dbo.GoodRDBaseTemp (TypeNo, FinancYear, RDBaseNo, GoodCode, Amount, Fee, CompFlag) VALUES (1805, @FinancYear, @RDBaseNo, @GoodCode, @Amount, @Fee, 0)", tr,
                        new SqlParameter("@FinancYear", fy), new SqlParameter("@RDBaseNo", RDBaseNo), new SqlParameter("@GoodCode", r["GoodCode"]), new SqlParameter("@Amount", r["Amount"]), new SqlParameter("@Fee", r["Fee"]));
                tr.Commit();
            }
            Close();
        }
    }
}
