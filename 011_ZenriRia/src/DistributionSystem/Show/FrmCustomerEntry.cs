// Customer definition (not shipped): the customer's CompanyPersonIdent fields, all of them (ShowType 1) or its credit fields (ShowType 2); a new customer also gets its A_DetailAccIdent row
// (the fields left empty take their defaults). FrmOrderOkOption lists the customer's invoices for an approved order.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace ZenriRia
{
    /// <summary>
    /// OnLoad turns one CompanyPersonIdent row into a Field/Value table that the grid edits, and
    /// Save turns that table back into SQL, so the properties must be set before the form is shown.
    /// </summary>
    public class FrmCustomerEntry : Form
    {
        /// <summary>
        /// Columns listed when ShowType is 2; with any other ShowType every column except the key
        /// and binary ones is listed.
        /// </summary>
        static readonly string[] CreditFields = { "Dsc3", "creditDate", "Spec34", "Spec39", "Spec40", "Spec41", "Spec42", "Spec43", "Spec44", "Spec46" };
        readonly TextBox txtCode = new TextBox { Width = 90 }, txtName = new TextBox { Width = 260 };
        readonly ComboBox cmbClass = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Width = 180 };
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, RowHeadersVisible = false };
        DataTable fields;
        public string Customer { get; set; }
        public string CustomerName { get; set; }
        public int ShowType { get; set; } = 1;
        /// <summary>
        /// Decides between editing and adding: it locks the code and group fields and chooses
        /// UPDATE over INSERT in Save.
        /// </summary>
        public bool IsEdit { get; set; }
        public GridEXRow RowValue { get; set; }

        public FrmCustomerEntry()
        {
            Text = "تعریف مشتری";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(640, 600);
            Button btnOk = new Button { Text = "ثبت", AutoSize = true };
            FlowLayoutPanel top = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 64 };
            top.Controls.AddRange(new Control[] { new Label { Text = "کد:", AutoSize = true }, txtCode, new Label { Text = "نام:", AutoSize = true }, txtName, new Label { Text = "گروه:", AutoSize = true }, cmbClass, btnOk });
            Controls.Add(grid);
            Controls.Add(top);
            btnOk.Click += (s, e) => Save();
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // Only classes of type 2 are offered; the chosen ClassCode becomes @Class when a new
            // customer is inserted.
            cmbClass.DataSource = Utility.DataAdapter("SELECT ClassCode, ClassDesc FROM dbo.A_DetailClass WHERE ClassType = 2");
            cmbClass.ValueMember = "ClassCode";
            cmbClass.DisplayMember = "ClassDesc";
            txtCode.Text = Customer; txtName.Text = CustomerName;
            txtCode.ReadOnly = IsEdit; cmbClass.Enabled = !IsEdit; txtName.ReadOnly = IsEdit && ShowType == 2;
            // For a new customer the key is DBNull, and CompanyCode = NULL matches no row, so the
            // query returns the column layout with no data.
            DataTable row = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, "SELECT * FROM dbo.CompanyPersonIdent WHERE CompanyCode = @Code", new SqlParameter("@Code", IsEdit ? (object)Customer : DBNull.Value)).Tables[0];
            fields = new DataTable();
            fields.Columns.Add("Field"); fields.Columns.Add("Value");
            // Skips the key and binary columns; values come from the found row, or DBNull when
            // none was found, as for a new customer.
            foreach (DataColumn c in row.Columns)
                if (c.ColumnName != "CompanyCode" && c.DataType != typeof(byte[]) && (ShowType != 2 || CreditFields.Contains(c.ColumnName)))
                    fields.Rows.Add(c.ColumnName, row.Rows.Count > 0 ? row.Rows[0][c] : DBNull.Value);
            grid.DataSource = fields;
            grid.Columns["Field"].ReadOnly = true;
            grid.Columns["Value"].SortMode = DataGridViewColumnSortMode.NotSortable;
        }

        void Save()
        {
            // Commits the cell still being edited, so its text is in fields before the rows are
            // read.
            grid.EndEdit();
            if (txtCode.Text.Trim() == "" || txtName.Text.Trim() == "") { MessageBox.Show("کد و نام مشتری را وارد نمایید"); return; }
            // Editing keeps every row, so a cleared field is written as NULL; adding drops null
            // and empty rows, so those columns stay out of the INSERT and take their defaults,
            // e.g. five rows with two empty insert three columns as @p0 to @p2.
            var values = fields.Rows.Cast<DataRow>().Where(r => IsEdit || !(r["Value"] is DBNull || r["Value"] as string == "")).ToList();
            var prms = new List<SqlParameter> { new SqlParameter("@Code", txtCode.Text.Trim()), new SqlParameter("@Name", txtName.Text.Trim()) };
            for (int i = 0; i < values.Count; i++)
                prms.Add(new SqlParameter("@p" + i, values[i]["Value"] is string s && s == "" ? DBNull.Value : values[i]["Value"]));
            // With kept fields Dsc3 and Spec34 the update reads SET [Dsc3] = @p0, [Spec34] = @p1;
            // with no kept field only the A_DetailAccIdent name is updated.
            string sql = IsEdit
                ? "UPDATE dbo.A_DetailAccIdent SET DetailAccDesc = @Name WHERE DetailAccCode = @Code;" + (values.Count == 0 ? "" : " UPDATE dbo.CompanyPersonIdent SET " + string.Join(", ", values.Select((r, i) => "[" + r["Field"] + "] = @p" + i)) + " WHERE CompanyCode = @Code")
                : "INSERT INTO dbo.A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) VALUES (@Code, @Name, @Class); INSERT INTO dbo.CompanyPersonIdent (CompanyCode" + string.Concat(values.Select(r => ", [" + r["Field"] + "]")) + ") VALUES (@Code" + string.Concat(values.Select((r, i) => ", @p" + i)) + ")";
            // Only the INSERT uses @Class; no selection sends DBNull.
            if (!IsEdit) prms.Add(new SqlParameter("@Class", cmbClass.SelectedValue ?? DBNull.Value));
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.Text, sql, prms.ToArray());
            Close();
        }
    }

    // The customer's invoices at the order's centre in the order's fiscal year.
    public class FrmOrderOkOption : FrmShowRows
    {
        public string DetailCode1 { get; set; }
        public string DetailCode2 { get; set; }
        public string InvCode { get; set; }
        public string Fy { get; set; }
        public string idGRDB { get; set; }
        public GridEXRow row { get; set; }
        public FrmOrderOkOption() : base("سوابق مشتری") { }
        /// <summary>
        /// Type 12 lines count positive and type 13 lines negative, summed per invoice: Amount 2,
        /// Fee 100, AddPercent 10, RedPercent 5 adds 205 on a type 12 line and -205 on a type 13
        /// line.
        /// </summary>
        protected override string Sql => @"SELECT f.FactNo, f.StrDate, f.DetailCode2, SUM(CASE f.TypeNo WHEN 12 THEN 1 ELSE -1 END * (f.Amount * f.Fee + f.AddPercent - f.RedPercent)) AS Price
FROM dbo.FactV f WHERE f.TypeNo IN (12, 13) AND f.FinancYear = @FinancYear AND f.InvCode = @InvCode AND f.DetailCode1 = @DetailCode1
GROUP BY f.FactNo, f.StrDate, f.DetailCode2 ORDER BY f.FactNo";
        protected override SqlParameter[] Parameters => new[] { P("@FinancYear", Fy), P("@InvCode", InvCode), P("@DetailCode1", DetailCode1) };
        /// <summary>
        /// Header text; DetailCode2 and idGRDB appear only here and do not filter the query.
        /// </summary>
        protected override string Info => "مشتری: " + DetailCode1 + "   ویزیتور: " + DetailCode2 + "   سفارش: " + idGRDB;
    }
}
