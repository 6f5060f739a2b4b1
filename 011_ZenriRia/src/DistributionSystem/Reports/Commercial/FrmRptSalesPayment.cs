/*
 * Shows sales invoice delays and early payments using filters chosen in the left panel. On load,
 * gridInv is filled with the distinct non-empty emails from CompanyPersonIdent, plus a tick
 * column. btnOk turns the ticked emails into a one-column table and calls two stored procedures
 * with the same filters. The first result gets day and amount columns recomputed in C# and goes to
 * gridBasket. The second is shown as returned in gridRaas. Each grid has its own Excel export
 * button, and both grids stay empty until btnOk has run.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using ZenriRia.DistributionSystem.Reports.Commercial;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public partial class FrmRptSalesPayment : Form
    {
        public FrmRptSalesPayment()
        {
            InitializeComponent();
            // The Load handler is attached after InitializeComponent, so gridInv already exists
            // when the handler binds data to it.
            this.Load += new EventHandler(FrmRptSalesFactDetails_Load);
        }
        void FrmRptSalesFactDetails_Load(object sender, EventArgs e)
        {

            // The query drops null and empty emails and returns each remaining email once, so
            // every gridInv row holds a usable email.
            DataTable dt = Utility.DataAdapter(@"select distinct email from CompanyPersonIdent
						  where (email is not null) and email <>''");
            // Column 0 is the grid's tick column (its layout is not shipped).
            dt.Columns.Add("Select", typeof(bool)).SetOrdinal(0);
            gridInv.DataSource = dt;
        }
        private void radButton7_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Holds the chosen emails in a single GName column and is sent to both procedures as
            // the @Email table parameter.
            DataTable dtemail = new DataTable();
            dtemail.Columns.Add("GName");
            string str = "";
            if (gridInv.RowCount > 0)
            {
                // Only Record rows are read, which skips any group or total rows. A row counts as
                // chosen only when its first cell (the tick) is non-null and parses as true.
                for (int i = 0; i < gridInv.RowCount; i++)
                {
                    if (gridInv.GetRow(i).RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        if (gridInv.GetRow(i).Cells[0].Value != null)
                        {
                            if (bool.Parse(gridInv.GetRow(i).Cells[0].Value.ToString()) == true)
                            {
                                DataRow dr = dtemail.NewRow();
                                dr[0] = gridInv.GetRow(i).Cells["email"].Value.ToString();
                                dtemail.Rows.Add(dr);
                            }
                        }
                    }
                }
            }

            // When nothing is ticked, every record row whose first cell is non-null is taken,
            // whatever its tick value.
            if (dtemail.Rows.Count == 0)
            {
                for (int i = 0; i < gridInv.RowCount; i++)
                {
                    if (gridInv.GetRow(i).RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        if (gridInv.GetRow(i).Cells[0].Value != null)
                        {
                            DataRow dr = dtemail.NewRow();
                            dr[0] = gridInv.GetRow(i).Cells["email"].Value.ToString();
                            dtemail.Rows.Add(dr);
                        }
                    }
                }
            }



            Cursor.Current = Cursors.WaitCursor;
            // Every array slot gets a new SqlParameter before any property is set, because the
            // array starts out holding nulls.
            SqlParameter[] param = new SqlParameter[7];
            for (int i = 0; i < param.Length; i++)
            {
                param[i] = new SqlParameter();
            }
            param[0].Value = startdate.TextDate;
            param[0].ParameterName = "@BegDate";
            param[0].SqlDbType = SqlDbType.NVarChar;
            param[1].Value = enddate.TextDate;
            param[1].ParameterName = "@EndDate";
            param[1].SqlDbType = SqlDbType.NVarChar;
            // An ID of "" or "-1" (the selector's initial ID) means no filter and is sent as
            // DBNull. The customer and visitor selectors follow the same rule.
            if (ucDS.ID != "" && ucDS.ID != "-1")
                param[2].Value = ucDS.ID;
            else
                param[2].Value = DBNull.Value;
            param[2].ParameterName = "@InvCode";
            param[2].SqlDbType = SqlDbType.NVarChar;
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
                param[3].Value = ucCustomer.ID;
            else
                param[3].Value = DBNull.Value;
            param[3].ParameterName = "@DetailDesc1";
            param[3].SqlDbType = SqlDbType.NVarChar;
            if (ucVisitor.ID != "" && ucVisitor.ID != "-1")
                param[4].Value = ucVisitor.ID;
            else
                param[4].Value = DBNull.Value;
            param[4].ParameterName = "@DetailDesc2";
            param[4].SqlDbType = SqlDbType.NVarChar;
            // Whitespace-only text counts as blank, because Trim runs before the check.
            if (txtFactNo.Text.Trim() != "" && txtFactNo.Text.Trim().Length > 0)
                param[5].Value = txtFactNo.Text.Trim();
            else
                param[5].Value = DBNull.Value;
            param[5].ParameterName = "@FactNo";
            param[5].SqlDbType = SqlDbType.NVarChar;
            param[6].Value = dtemail;
            param[6].ParameterName = "@Email";
            // The table is passed as a structured parameter of type dbo.CustGroup.
            param[6].SqlDbType = SqlDbType.Structured;
            param[6].TypeName = "dbo.CustGroup";
            DataTable dt = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure
                                           , "S_GetSalesPayment", param).Tables[0];

            // Rows whose DevID is 16 or 14 skip both recalculations and keep the values the
            // procedure returned.
            for (int i = 0; i < dt.Rows.Count; i++)
            {
                if (dt.Rows[i]["DevID"].ToString() != "16" && dt.Rows[i]["DevID"].ToString() != "14")
                {

                    if (dt.Rows[i]["typeid"].ToString() == "0")
                    {
                        // Values are parsed from their string form. A DBNull becomes "", and
                        // int.Parse then throws a FormatException. Example: with CheqDate 145,
                        // FactDate 100 and Desc1 30, days is 145 - (100 + 30) = 15.
                        int days = int.Parse(dt.Rows[i]["CheqDate"].ToString()) - (int.Parse(dt.Rows[i]["FactDate"].ToString())
                            + int.Parse(dt.Rows[i]["Desc1"].ToString()));
                        dt.Rows[i]["Creditdays"] = days;
                        // Continuing the example, with txtTakhir "2" and rowPrice 1,000,000 this
                        // gives 15 / 30 * 0.02 * 1,000,000 = 10,000. A negative days value gives a
                        // negative CalAmount. txtTakhir is parsed here with no check, so blank
                        // text throws.
                        dt.Rows[i]["CalAmount"] = double.Parse(days.ToString()) / 30 *
                         (double.Parse(txtTakhir.Text.Trim()) / 100) * double.Parse(dt.Rows[i]["rowPrice"].ToString());

                    }
                    else if (dt.Rows[i]["typeid"].ToString() == "1")
                    {
                        // Creditdays is due date (invoice date plus the allowed Desc1 days) minus
                        // NDate, taken before Desc1 is overwritten with NDate - FactDate + old
                        // Desc1, which the lines below read. An overdue invoice gets a negative
                        // value.
                        dt.Rows[i]["Creditdays"] = -1 * (int.Parse(dt.Rows[i]["NDate"].ToString()) -
                            int.Parse(dt.Rows[i]["FactDate"].ToString()) - int.Parse(dt.Rows[i]["Desc1"].ToString()));
                        // Example: with FactDate 100, Desc1 30 and NDate 150, Creditdays becomes
                        // -(150 - 100 - 30) = -20 and Desc1 becomes 150 - 100 + 30 = 80.
                        dt.Rows[i]["Desc1"] = int.Parse(dt.Rows[i]["NDate"].ToString()) - int.Parse(dt.Rows[i]["FactDate"].ToString()) +
                            int.Parse(dt.Rows[i]["Desc1"].ToString());
                        // ChkNoCheq is checked by default. The new Desc1 is used here, so the
                        // example sets CheqDate to 100 + 80 = 180. StrCheqDate gets that same
                        // number converted by JMPUB.DateConvert.NtoD.
                        if (ChkNoCheq.Checked)
                        {
                            dt.Rows[i]["CheqDate"] = int.Parse(dt.Rows[i]["FactDate"].ToString()) + int.Parse(dt.Rows[i]["Desc1"].ToString());
                            dt.Rows[i]["StrCheqDate"] = JMPUB.DateConvert.NtoD(int.Parse(dt.Rows[i]["FactDate"].ToString()) + int.Parse(dt.Rows[i]["Desc1"].ToString()));
                        }
                        // This test also reads the new Desc1: 150 - 100 + 80 = 130, which is
                        // greater than 0. When the test fails, CalAmount keeps the value the
                        // procedure returned.
                        if (int.Parse(dt.Rows[i]["NDate"].ToString()) -
                            int.Parse(dt.Rows[i]["FactDate"].ToString()) + int.Parse(dt.Rows[i]["Desc1"].ToString()) > 0)
                        {
                            if (int.Parse(dt.Rows[i]["Creditdays"].ToString()) < 0)
                            {
                                // Math.Abs turns the negative Creditdays into positive days. With
                                // -20 days, txtTakhir 2 and MandehPrice 3,000,000, the result is
                                // 20 / 30 * 0.02 * 3,000,000 ≈ 40,000, computed in float.
                                // MandehPrice must parse as a long.
                                dt.Rows[i]["CalAmount"] = float.Parse((Math.Abs(float.Parse(dt.Rows[i]["Creditdays"].ToString())) / 30).ToString()) * (float.Parse(txtTakhir.Text.Trim()) / 100)
                             *  long.Parse(dt.Rows[i]["MandehPrice"].ToString());
                            }
                            else {
                                // A zero or positive Creditdays sets CalAmount to 0.
                                dt.Rows[i]["CalAmount"] = 0;
                            }

                        }

                    }

                }

            }
            // The view wraps the table after the in-place changes, so gridBasket shows the
            // recalculated values sorted by FactNo.
            DataView dv = new DataView(dt);
            dv.Sort = "FactNo";
            gridBasket.DataSource = dv;

            // The first seven parameters repeat the first call's filters and the same email table,
            // but as new SqlParameter objects. The last three carry the rate and day settings.
            SqlParameter[] paramDetail = new SqlParameter[10];
            for (int i = 0; i < paramDetail.Length; i++)
            {
                paramDetail[i] = new SqlParameter();
            }
            paramDetail[0].Value = startdate.TextDate;
            paramDetail[0].ParameterName = "@BegDate";
            paramDetail[0].SqlDbType = SqlDbType.NVarChar;
            paramDetail[1].Value = enddate.TextDate;
            paramDetail[1].ParameterName = "@EndDate";
            paramDetail[1].SqlDbType = SqlDbType.NVarChar;
            if (ucDS.ID != "" && ucDS.ID != "-1")
                paramDetail[2].Value = ucDS.ID;
            else
                paramDetail[2].Value = DBNull.Value;
            paramDetail[2].ParameterName = "@InvCode";
            paramDetail[2].SqlDbType = SqlDbType.NVarChar;
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
                paramDetail[3].Value = ucCustomer.ID;
            else
                paramDetail[3].Value = DBNull.Value;
            paramDetail[3].ParameterName = "@DetailDesc1";
            paramDetail[3].SqlDbType = SqlDbType.NVarChar;
            if (ucVisitor.ID != "" && ucVisitor.ID != "-1")
                paramDetail[4].Value = ucVisitor.ID;
            else
                paramDetail[4].Value = DBNull.Value;
            paramDetail[4].ParameterName = "@DetailDesc2";
            paramDetail[4].SqlDbType = SqlDbType.NVarChar;
            if (txtFactNo.Text.Trim() != "" && txtFactNo.Text.Trim().Length > 0)
                paramDetail[5].Value = txtFactNo.Text.Trim();
            else
                paramDetail[5].Value = DBNull.Value;
            paramDetail[5].ParameterName = "@FactNo";
            paramDetail[5].SqlDbType = SqlDbType.NVarChar;
            paramDetail[6].Value = dtemail;
            paramDetail[6].ParameterName = "@Email";
            paramDetail[6].SqlDbType = SqlDbType.Structured;
            paramDetail[6].TypeName = "dbo.CustGroup";
            // A percent typed as text becomes a fraction here, so "2" is sent as 0.02. Blank text
            // sends 0; any other non-numeric text makes float.Parse throw.
            if (txtTajil.Text != "")
                paramDetail[7].Value = float.Parse(txtTajil.Text) / 100;
            else
                paramDetail[7].Value = 0;
            paramDetail[7].ParameterName = "@TajilPer";
            paramDetail[7].SqlDbType = SqlDbType.Float;
            if (txtTakhir.Text != "")
                paramDetail[8].Value = float.Parse(txtTakhir.Text) / 100;
            else
                paramDetail[8].Value = 0;
            paramDetail[8].ParameterName = "@TakhirPer";
            paramDetail[8].SqlDbType = SqlDbType.Float;
            // The day count defaults to 15 in the designer and is sent as 0 when blank.
            if (txtDaysTakhir.Text != "")
                paramDetail[9].Value = int.Parse(txtDaysTakhir.Text);
            else
                paramDetail[9].Value = 0;
            paramDetail[9].ParameterName = "@DaysTakhir";
            paramDetail[9].SqlDbType = SqlDbType.Int;
            DataTable dtDetail = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure
                                           , "S_GetSalesPaymentDetail", paramDetail).Tables[0];
            // No C# recalculation is done on this result; it is only sorted by DetailCode1 and
            // bound to gridRaas.
            DataView dvDetail = new DataView(dtDetail);
            dvDetail.Sort = "DetailCode1";
            gridRaas.DataSource = dvDetail;
            // The wait cursor stays on across both procedure calls and is reset only here.
            Cursor.Current = Cursors.Default;
        }

        private void radButton1_Click(object sender, EventArgs e)
        {
            // Exports gridBasket, which is empty until btnOk has run.
            Utility.showExcel(gridBasket, false);
        }

        private void radButton2_Click(object sender, EventArgs e)
        {
            // Exports gridRaas, which btnOk fills from the second procedure.
            Utility.showExcel(gridRaas, false);
        }
    }
}
