/*
 * Shows every detail row of one distribution record, joined with good, inventory and user names,
 * in a grid, and when IsEdit is set lets the user change or delete each row's quantity. Load fills
 * the grid through LoadData, and each cell edit runs an UPDATE or DELETE on the details table and
 * then reloads. Key and quantity values pass through TryGetNumber before they are concatenated
 * into the SQL text.
 */
using System;
using System.Globalization;
using System.Windows.Forms;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmShowDistributionDetails : Form
    {
        public FrmShowDistributionDetails()
        {
            InitializeComponent();
            // DistributID and IsEdit are first read in this handler, so the caller must set them
            // before the form is shown.
            Load += FrmShowOrderDetail_Load;
        }
        public string DistributID { get; set; }
        public bool IsEdit = false;
        private void FrmShowOrderDetail_Load(object sender, EventArgs e)
        {
            LoadData();
            if (!IsEdit)
            {
                gridDistributDoc.RootTable.Columns["DistributQty"].EditType = Janus.Windows.GridEX.EditType.NoEdit;
            }
        }

        /// <summary>
        /// Fails on null, DBNull or text that is not an invariant-culture decimal; on success
        /// returns the parsed value rewritten invariantly, so " 12.50 " gives "12.50" and "1e3"
        /// gives "1000".
        /// </summary>
        private static bool TryGetNumber(object value, out string number)
        {
            number = null;
            if (value == null || value is DBNull)
            {
                return false;
            }
            string text = Convert.ToString(value, CultureInfo.InvariantCulture).Trim();
            decimal parsed;
            if (!decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out parsed))
            {
                return false;
            }
            number = parsed.ToString(CultureInfo.InvariantCulture);
            return true;
        }

        private void LoadData()
        {
            string distributId;
            // A missing or non-numeric id becomes NULL, and h.DistributID=NULL matches no row, so
            // the grid comes up empty.
            if (!TryGetNumber(this.DistributID, out distributId))
            {
                distributId = "NULL";
            }
            gridDistributDoc.DataSource = Utility.DataAdapter(@"SELECT      h.DistributID, h.GoodCode, h.DistributDate, h.RegDate, h.RegTime, h.RegUserCode, h.DistributStatus, 
h.StockDoc, d.InvCode, d.DistributQty, d.UniqueID, d.DistributStatus AS Expr1,g.GoodName,u.UserName,i.InvName,d.BaseNo
FROM            S_C_GoodDistribution AS h INNER JOIN
                         S_C_GoodDistributionDetails AS d ON h.DistributID = d.DistributID
						 inner join inventory i on i.InvCode=d.InvCode
						 inner join Good g on g.GoodCode=h.GoodCode
						 inner join Z_Users u on u.UserCode=h.RegUserCode
						 where   h.DistributID=" + distributId + " ");
        }

        private void radButton7_Click_1(object sender, EventArgs e)
        {
            this.Close();
        }

        private void gridDistributDoc_CellUpdated(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            if (IsEdit)
            {
                string distributId;
                string invCode;
                // The non-short-circuit & makes both TryGetNumber calls run, so distributId and
                // invCode are both definitely assigned before use below.
                bool validKeys = TryGetNumber(gridDistributDoc.CurrentRow.Cells["DistributID"].Value, out distributId)
                    & TryGetNumber(gridDistributDoc.CurrentRow.Cells["InvCode"].Value, out invCode);

                // Only a blank value or the exact text "0" deletes the row; "0.0" goes to the
                // update branch instead.
                if (gridDistributDoc.CurrentRow.Cells["DistributQty"].Value.ToString().Trim()=="" || gridDistributDoc.CurrentRow.Cells["DistributQty"].Value.ToString().Trim() == "0")
                {
                    // Invalid keys and a failed command both end in the same delete-error message.
                    if (validKeys && Utility.ExecutCommand(@"DELETE FROM    S_C_GoodDistributionDetails
WHERE        (DistributID = "+ distributId + ") AND (InvCode = " + invCode + ")"))
                    {
                        LoadData();
                    }
                    else
                    {
                        MessageBox.Show("خطا در حذف");
                    }
                   
                }
                else
                {
                    string distributQty;
                    // A quantity that does not parse also ends in the edit-error message, and
                    // without a reload the typed value stays in the grid.
                    if (validKeys && TryGetNumber(gridDistributDoc.CurrentRow.Cells["DistributQty"].Value, out distributQty)
                        && Utility.ExecutCommand(@"update  S_C_GoodDistributionDetails set DistributQty=" + distributQty + @"
WHERE        (DistributID = " + distributId + ") AND (InvCode = " + invCode + ")"))
                    {
                        LoadData();
                    }
                    else
                    {
                        MessageBox.Show("خطا در ویرایش");
                    }
                }
            
            }
        }

     
    }
}
