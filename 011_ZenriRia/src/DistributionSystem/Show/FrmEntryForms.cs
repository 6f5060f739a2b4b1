// Entry dialogs that the screens open but that were not shipped: basket prizes, sales credit days, sale and return bans.
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using JMPUB;

namespace ZenriRia.DistributionSystem.Commercial
{
    // A basket prize (PrizeType 3) is a prize chosen among several goods, entered like a selective one.
    public class FrmPromotionPrizeVolumeEntry : FrmPromotionPrizeSelectiveEntry
    {
        /// <summary>
        /// Only the window caption differs; every field, check and save step comes from
        /// FrmPromotionPrizeSelectiveEntry, since this class adds no behaviour of its own.
        /// </summary>
        public FrmPromotionPrizeVolumeEntry() { Text = "تعریف جایزه انتخابی (سبد کالا)"; }
    }

    // Sales credit days (gaward) and supplier credit days (saward) per good for a date range: one GoodCreditH row and its GoodCredit rows.
    public class FrmCreditDayEntry : Form
    {
        /// <summary>
        /// The two calendars give the range stored once on the GoodCreditH header; Save passes
        /// their TextDate strings through dbo.Dton.
        /// </summary>
        readonly IDMCalendar fromDate = new IDMCalendar(), toDate = new IDMCalendar();
        readonly UCSelector ucSupplier = new UCSelector { TableName = UCSelector.TableMainName.Supplier };
        /// <summary>
        /// Adding rows is switched off, so the grid holds exactly the goods LoadGoods brought in;
        /// the user only edits the two credit columns.
        /// </summary>
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, RowHeadersVisible = false };

        public FrmCreditDayEntry()
        {
            Text = "تعریف فرجه کالا";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(800, 560);
            Button btnLoad = new Button { Text = "نمایش کالاها", AutoSize = true }, btnSave = new Button { Text = "ثبت", AutoSize = true };
            FlowLayoutPanel top = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 36 };
            top.Controls.AddRange(new Control[] { new Label { Text = "از تاریخ:", AutoSize = true }, fromDate, new Label { Text = "تا تاریخ:", AutoSize = true }, toDate, new Label { Text = "تامین کننده:", AutoSize = true }, ucSupplier, btnLoad, btnSave });
            Controls.Add(grid);
            // The grid is added before the top panel so the Top-docked panel takes its strip first
            // and the Fill grid gets the rest, because WinForms docks controls in reverse order of
            // addition.
            Controls.Add(top);
            btnLoad.Click += (s, e) => LoadGoods();
            btnSave.Click += (s, e) => Save();
        }

        void LoadGoods()
        {
            // An empty ID or "-1" from the selector counts as no supplier; null becomes DBNull,
            // which makes the "@Supplier IS NULL" branch true so every CatCode 11 good with a
            // group row is listed.
            string supplier = ucSupplier.ID == "" || ucSupplier.ID == "-1" ? null : ucSupplier.ID;
            // CreditDay and SCreditDay start at 0 for every good, and Save keeps only rows where
            // one of them was changed, so 0 doubles as "nothing entered"; the inner join on
            // GoodGroup drops goods with no group row, and the supplier test is on that group's
            // Capacity column.
            DataTable dt = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, @"SELECT g.GoodCode, g.GoodName, 0 AS CreditDay, 0 AS SCreditDay FROM dbo.Good g INNER JOIN dbo.GoodGroup t2 ON g.GId = t2.GId
WHERE g.CatCode = 11 AND (@Supplier IS NULL OR t2.Capacity = @Supplier) ORDER BY g.GoodCode", new SqlParameter("@Supplier", (object)supplier ?? DBNull.Value)).Tables[0];
            grid.DataSource = dt;
            // These name lookups work because binding the DataTable made the grid generate one
            // column per table column.
            grid.Columns["GoodCode"].ReadOnly = grid.Columns["GoodName"].ReadOnly = true;
            grid.Columns["CreditDay"].HeaderText = "فرجه فروش";
            grid.Columns["SCreditDay"].HeaderText = "فرجه تامین کننده";
        }

        void Save()
        {
            // EndEdit commits the cell still being edited, so a value typed but not yet left is
            // included in the filter below.
            grid.EndEdit();
            DataTable dt = grid.DataSource as DataTable;
            // Rows where both values are 0 are skipped, e.g. a good with CreditDay 30 and
            // SCreditDay 0 is saved while one with 0 and 0 is not; before any load dt is null and
            // the empty array leads to the message.
            var rows = dt == null ? new DataRow[0] : dt.Rows.Cast<DataRow>().Where(r => Convert.ToInt32(r["CreditDay"]) != 0 || Convert.ToInt32(r["SCreditDay"]) != 0).ToArray();
            if (rows.Length == 0) { MessageBox.Show("فرجه ای وارد نشده است"); return; }
            SqlConnection cn = Utility.cnn;
            // The shared connection is opened only when it is not already open, so an open
            // connection is reused as it is.
            if (cn.State != ConnectionState.Open) cn.Open();
            // Header and lines share one transaction; if any insert throws, Commit is not reached
            // and disposing the transaction rolls it back, so no header is kept without its lines.
            using (SqlTransaction tr = cn.BeginTransaction())
            {
                // SCOPE_IDENTITY gives the identity made by this INSERT in the same batch; the
                // CAST to int lets the (int) unboxing of ExecuteScalar's result succeed, and the
                // value becomes AId tying every GoodCredit row to this header.
                SqlCommand head = new SqlCommand("INSERT INTO dbo.GoodCreditH (FromDate, ToDate) VALUES (dbo.Dton(@From), dbo.Dton(@To)); SELECT CAST(SCOPE_IDENTITY() AS int)", cn, tr);
                head.Parameters.AddWithValue("@From", fromDate.TextDate);
                head.Parameters.AddWithValue("@To", toDate.TextDate);
                int aid = (int)head.ExecuteScalar();
                // One GoodCredit row per kept good, with CreditDay written to gaward and
                // SCreditDay to saward.
                foreach (DataRow r in rows)
                    Utility.ExecuteNonQueryWithTrans(cn, CommandType.Text, "INSERT INTO dbo.GoodCredit (AId, GoodCode, gaward, saward) VALUES (@AId, @GoodCode, @gaward, @saward)", tr,
                        new SqlParameter("@AId", aid), new SqlParameter("@GoodCode", r["GoodCode"]), new SqlParameter("@gaward", r["CreditDay"]), new SqlParameter("@saward", r["SCreditDay"]));
                tr.Commit();
            }
            // The dialog closes only after Commit; an exception above leaves it open with the
            // entered values.
            Close();
        }
    }
}

namespace ZenriRia.DistributionSystem.Sales
{
    // A ban on selling (S_ProhibitGoodSale) or taking back (S_ProhibitGoodRet) goods for centres, visitors, customers or customer groups in a date range
    // (PGroupDesc: the name picked, which the lists show for a customer group).
    public class FrmProhibitGoodSaleEntry : Form
    {
        /// <summary>
        /// Filled on Load with the PClassID 2 groups; the selected PGroupID picks the list Pick
        /// opens and is stored with each target picked under it.
        /// </summary>
        readonly ComboBox cmbPGroup = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Width = 160 };
        readonly IDMCalendar startdate = new IDMCalendar(), enddate = new IDMCalendar();
        readonly TextBox txtDesc = new TextBox { Width = 300 };
        /// <summary>
        /// dtPCode holds the picked targets with the group they were picked under, and dtGood the
        /// picked goods; Save pairs every row of one with every row of the other.
        /// </summary>
        readonly DataTable dtPCode = new DataTable(), dtGood = new DataTable();
        readonly DataGridView gridPCode = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, RowHeadersVisible = false };
        readonly DataGridView gridGood = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, RowHeadersVisible = false };
        /// <summary>
        /// Save puts this name into its INSERT; FrmProhibitGoodRetEntry overrides it, so both
        /// dialogs share all other code.
        /// </summary>
        protected virtual string Table => "S_ProhibitGoodSale";

        public FrmProhibitGoodSaleEntry() : this("تعریف ممنوع الفروش کالا") { }
        /// <summary>
        /// The protected constructor lets a subclass pass its own caption, while the public one
        /// supplies the sale-ban caption.
        /// </summary>
        protected FrmProhibitGoodSaleEntry(string title)
        {
            Text = title;
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(900, 560);
            dtPCode.Columns.Add("ID"); dtPCode.Columns.Add("Value"); dtPCode.Columns.Add("PGroupID");
            dtGood.Columns.Add("ID"); dtGood.Columns.Add("Value");
            gridPCode.DataSource = dtPCode; gridGood.DataSource = dtGood;
            Button btnPCode = new Button { Text = "انتخاب مشمولین", AutoSize = true }, btnGood = new Button { Text = "انتخاب کالا", AutoSize = true }, btnOk = new Button { Text = "ثبت", AutoSize = true };
            FlowLayoutPanel top = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 70 };
            top.Controls.AddRange(new Control[] { new Label { Text = "گروه:", AutoSize = true }, cmbPGroup, btnPCode, btnGood, new Label { Text = "از تاریخ:", AutoSize = true }, startdate,
                new Label { Text = "تا تاریخ:", AutoSize = true }, enddate, new Label { Text = "شرح:", AutoSize = true }, txtDesc, btnOk });
            SplitContainer split = new SplitContainer { Dock = DockStyle.Fill };
            split.Panel1.Controls.Add(gridPCode);
            split.Panel2.Controls.Add(gridGood);
            Controls.Add(split);
            Controls.Add(top);
            btnPCode.Click += (s, e) => Pick(true);
            btnGood.Click += (s, e) => Pick(false);
            btnOk.Click += (s, e) => Save();
            // The group list is queried on Load, so the database is read only when the dialog is
            // actually shown.
            Load += (s, e) =>
            {
                cmbPGroup.DataSource = Utility.DataAdapter("SELECT PGroupID, PGroupName FROM S_PromotionPermisionPGroup where PClassID=2");
                cmbPGroup.ValueMember = "PGroupID";
                cmbPGroup.DisplayMember = "PGroupName";
            };
        }

        // The group decides what is listed, as in the quota entry: 3 centres, 4 visitors, 5 customers, 6 customer groups.
        void Pick(bool pcode)
        {
            // Goods can be picked without a group, but targets need one because the group chooses
            // their list and is saved with them.
            if (pcode && cmbPGroup.SelectedIndex < 0) { MessageBox.Show("گروه را انتخاب کنید"); return; }
            ZenriRia.UC.FrmShowDataSelector f = new ZenriRia.UC.FrmShowDataSelector { MultiSelect = true, StrWhere = "" };
            // The group is captured now, so rows added in this call keep the group chosen at pick
            // time even if the combo changes later; e.g. visitors picked under group 4 each store
            // 4.
            string g = pcode ? cmbPGroup.SelectedValue.ToString() : "";
            // Any group value other than 3, 4 or 6 falls through to the customer list, so group 5
            // and any other value both list customers.
            f.TName = !pcode ? UCSelector.TableMainName.Product : g == "3" ? UCSelector.TableMainName.Distribution : g == "4" ? UCSelector.TableMainName.Visitor : g == "6" ? UCSelector.TableMainName.CustomerGroup : UCSelector.TableMainName.Customer;
            f.ShowDialog();
            // A null DT is taken as a cancelled pick and adds nothing.
            if (f.DT == null) return;
            // Picked rows are appended as they come; nothing here removes repeats, and every
            // listed row is saved.
            foreach (DataRow r in f.DT.Rows)
                if (pcode) dtPCode.Rows.Add(r["ID"], r["Value"], g); else dtGood.Rows.Add(r["ID"], r["Value"]);
        }

        void Save()
        {
            // Both lists must be non-empty, because each saved row pairs one target with one good.
            if (dtPCode.Rows.Count == 0 || dtGood.Rows.Count == 0) { MessageBox.Show("مشمولین و کالاها را انتخاب نمایید"); return; }
            SqlConnection cn = Utility.cnn;
            if (cn.State != ConnectionState.Open) cn.Open();
            using (SqlTransaction tr = cn.BeginTransaction())
            {
                // Every target is crossed with every good, so 3 targets and 4 goods give 12 rows,
                // all committed together after the last insert; each row gets StatusID 1, the user
                // code, DateLog from dbo.SDate(GETDATE()) and TimeLog as hh:mm:ss through CONVERT
                // style 108.
                foreach (DataRow p in dtPCode.Rows)
                    foreach (DataRow g in dtGood.Rows)
                        Utility.ExecuteNonQueryWithTrans(cn, CommandType.Text, "INSERT INTO dbo." + Table + @" (GoodCode, StartDate, EndDate, StatusID, UserLog, DateLog, TimeLog, PCode, PGroupID, PGroupDesc, Description)
VALUES (@GoodCode, @StartDate, @EndDate, 1, @UserLog, dbo.SDate(GETDATE()), CONVERT(varchar(8), GETDATE(), 108), @PCode, @PGroupID, @PGroupDesc, @Description)", tr,
                            new SqlParameter("@GoodCode", g["ID"]), new SqlParameter("@StartDate", startdate.TextDate), new SqlParameter("@EndDate", enddate.TextDate),
                            new SqlParameter("@UserLog", Pub1.MyUserCode), new SqlParameter("@PCode", p["ID"]), new SqlParameter("@PGroupID", p["PGroupID"]), new SqlParameter("@PGroupDesc", p["Value"]), new SqlParameter("@Description", txtDesc.Text));
                tr.Commit();
            }
            Close();
        }
    }

    /// <summary>
    /// Through the Table override this dialog writes to S_ProhibitGoodRet; everything else behaves
    /// exactly as in the sale-ban dialog.
    /// </summary>
    public class FrmProhibitGoodRetEntry : FrmProhibitGoodSaleEntry
    {
        protected override string Table => "S_ProhibitGoodRet";
        public FrmProhibitGoodRetEntry() : base("تعریف ممنوعیت برگشت کالا") { }
    }
}
