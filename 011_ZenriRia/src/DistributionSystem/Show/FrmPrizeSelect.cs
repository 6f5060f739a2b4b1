// The prize picker of selective promotions (not shipped): dt holds the offered prizes, dtprize the PrizeDetailIDs ticked at the start; one prize per PrizeID may be kept.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ZenriRia
{
    /// <summary>
    /// Callers fill dt and, optionally, dtprize before showing the dialog; after it closes,
    /// DialogStatus says whether the choice was confirmed and prizedetailid holds the chosen
    /// PrizeDetailIDs.
    /// </summary>
    public class FrmPrizeSelect : Form
    {
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, RowHeadersVisible = false };
        public DataTable dt { get; set; }
        public DataTable dtprize { get; set; }
        /// <summary>
        /// It starts as an empty array, so a caller reading it after a cancel gets no IDs rather
        /// than null.
        /// </summary>
        public int[] prizedetailid = new int[0];
        public bool DialogStatus { get; private set; }

        public FrmPrizeSelect()
        {
            Text = "انتخاب جایزه";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = FormStartPosition.CenterParent;
            Size = new Size(700, 400);
            Button btnOk = new Button { Text = "تایید", Dock = DockStyle.Bottom, Height = 30 };
            btnOk.Click += btnOk_Click;
            Controls.Add(grid);
            Controls.Add(btnOk);
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // Working on a copy keeps the added Selected column out of the caller's dt.
            DataTable t = dt.Copy();
            t.Columns.Add("Selected", typeof(bool)).SetOrdinal(0);
            // IDs are compared as strings so numeric and text PrizeDetailID columns still match;
            // with a null dtprize nothing starts ticked.
            HashSet<string> ticked = new HashSet<string>(dtprize == null ? new string[0] : dtprize.Rows.Cast<DataRow>().Select(r => r["PrizeDetailID"].ToString()));
            foreach (DataRow r in t.Rows) r["Selected"] = ticked.Contains(r["PrizeDetailID"].ToString());
            grid.DataSource = t;
            // Only the tick column is editable; every column copied from dt is read-only.
            foreach (DataGridViewColumn c in grid.Columns) c.ReadOnly = c.Name != "Selected";
            grid.Columns["Selected"].HeaderText = "انتخاب";
        }

        void btnOk_Click(object sender, EventArgs e)
        {
            grid.EndEdit();
            List<DataRow> chosen = ((DataTable)grid.DataSource).Rows.Cast<DataRow>().Where(r => r["Selected"] is bool b && b).ToList();
            // e.g. ticking two rows that share a PrizeID shows the message and keeps the dialog
            // open, leaving prizedetailid and DialogStatus unchanged.
            if (chosen.GroupBy(r => r["PrizeID"].ToString()).Any(g => g.Count() > 1))
            {
                MessageBox.Show("از هر جایزه تنها یک مورد را انتخاب نمایید");
                return;
            }
            prizedetailid = chosen.Select(r => Convert.ToInt32(r["PrizeDetailID"])).ToArray();
            DialogStatus = true;
            Close();
        }
    }

    // The same picker while an invoice is issued; the caller stops when it is closed without confirming.
    public class FrmPrizeSelectInFact : FrmPrizeSelect { }
}
