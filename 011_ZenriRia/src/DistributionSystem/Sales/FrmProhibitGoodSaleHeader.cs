/*
 * Lists bans on selling goods for a chosen date window in a Janus grid, and lets the user add a
 * ban, cancel the selected one, or cancel or reactivate every listed one. LoadData builds one SQL
 * query from the two calendar texts and binds the resulting DataTable to gridProd. Every handler
 * that changes data calls LoadData again, so the grid shows the database state after the change.
 * Single and bulk actions all call the stored procedure S_Cancel_ProhibitGoodSale with the same
 * seven parameters, passing each row's current StatusID. The two bulk handlers differ only in
 * which StatusID they pick.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using JMPUB.Global;
using System.Resources;
using Janus.Windows.GridEX.EditControls;
using ZenriRia.DistributionSystem.Sales;
using Janus.Windows.GridEX;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmProhibitGoodSaleHeader : Form
    {
        public FrmProhibitGoodSaleHeader()
        {
            InitializeComponent();
        }
        /// <summary>
        /// The retrieve menu item reloads the grid using whatever dates the two calendars hold at
        /// the moment of the click.
        /// </summary>
        private void radMenuItem1_Click(object sender, EventArgs e)
        {
            LoadData();
        }


        /// <summary>
        /// Unions three SELECTs, each limited to goods with CatCode 11. The first names PCode from
        /// the A_DetailAccIdent detail accounts, the second from Inventory by InvCode, and the
        /// third takes p.PGroupDesc for PGroupID 6 only. Because of the inner joins, a ban appears
        /// in a branch only when its PCode, group, good and creating user all match. The canceller
        /// is left-joined, so bans never cancelled still appear with a null UserCancelName.
        /// StatusDesc turns 1 and 2 into the active and void labels, and anything else into an
        /// empty string.
        /// </summary>
        private void LoadData()
        {
            // Doubling single quotes stops the date text from closing the SQL literal it is pasted
            // into, and a null TextDate becomes an empty string. A ban is listed only when one of
            // the two chosen dates falls inside its StartDate–EndDate range. With text dates in
            // the same form, a ban from 1394/03/10 to 1394/03/20 is not listed for a window from
            // 1394/03/01 to 1394/03/31.
            var startText = (startdate.TextDate ?? "").Replace("'", "''");
            var endText = (enddate.TextDate ?? "").Replace("'", "''");
            var gridProdDT = new DataTable();
            gridProdDT = Utility.DataAdapter(@"SELECT      p.GoodCode, p.StartDate, p.EndDate, p.StatusID, p.UserLog, p.TimeLog, p.DateLog, p.UserCancelLog, p.TimeCancelLog, p.DateCancelLog, p.PCode, p.PGroupID, g.PGroupName, t.DetailAccDesc, 
                         gg.CatCode, gg.GoodName, z1.UserName, z2.UserName AS UserCancelName,p.Description,
(case  p.StatusID when 1 then N'فعال' when 2 then N'باطل' else '' end)StatusDesc
FROM            S_ProhibitGoodSale AS p INNER JOIN
                         S_PromotionPermisionPGroup AS g ON p.PGroupID = g.PGroupID INNER JOIN
                             (SELECT        DetailAccCode, DetailAccDesc
                                FROM            A_DetailAccIdent AS t2) AS t ON p.PCode = t.DetailAccCode INNER JOIN
                         Good AS gg ON p.GoodCode = gg.GoodCode INNER JOIN
                         Z_Users AS z1 ON p.UserLog = z1.UserCode LEFT OUTER JOIN
                         Z_Users AS z2 ON p.UserCancelLog = z2.UserCode
WHERE        (gg.CatCode = 11) and
 (('" + startText + "' between StartDate and EndDate) or ('" + endText + @"' between StartDate and EndDate))
            union all
            SELECT      p.GoodCode, p.StartDate, p.EndDate, p.StatusID, p.UserLog, p.TimeLog, p.DateLog, p.UserCancelLog, p.TimeCancelLog, p.DateCancelLog, p.PCode, p.PGroupID, g.PGroupName, t.InvName DetailAccDesc, 
                         gg.CatCode, gg.GoodName, z1.UserName, z2.UserName AS UserCancelName,p.Description,
(case  p.StatusID when 1 then N'فعال' when 2 then N'باطل' else '' end)StatusDesc
FROM            S_ProhibitGoodSale AS p INNER JOIN
                         S_PromotionPermisionPGroup AS g ON p.PGroupID = g.PGroupID INNER JOIN
                         Inventory AS t ON p.PCode = t.InvCode INNER JOIN
                         Good AS gg ON p.GoodCode = gg.GoodCode INNER JOIN
                         Z_Users AS z1 ON p.UserLog = z1.UserCode LEFT OUTER JOIN
                         Z_Users AS z2 ON p.UserCancelLog = z2.UserCode
WHERE        (gg.CatCode = 11) and
 (('" + startText + "' between StartDate and EndDate) or ('" + endText + @"' between StartDate and EndDate))
             union all
            SELECT      p.GoodCode, p.StartDate, p.EndDate, p.StatusID, p.UserLog, p.TimeLog, p.DateLog, p.UserCancelLog, p.TimeCancelLog, p.DateCancelLog, p.PCode, p.PGroupID, g.PGroupName, p.PGroupDesc DetailAccDesc, 
                         gg.CatCode, gg.GoodName, z1.UserName, z2.UserName AS UserCancelName,p.Description,
(case  p.StatusID when 1 then N'فعال' when 2 then N'باطل' else '' end)StatusDesc
FROM            S_ProhibitGoodSale AS p  INNER JOIN
                         S_PromotionPermisionPGroup AS g ON p.PGroupID = g.PGroupID INNER JOIN
                         Good AS gg ON p.GoodCode = gg.GoodCode INNER JOIN
                         Z_Users AS z1 ON p.UserLog = z1.UserCode LEFT OUTER JOIN
                         Z_Users AS z2 ON p.UserCancelLog = z2.UserCode
WHERE        (gg.CatCode = 11) and (p.PGroupID=6) and
 (('" + startText + "' between StartDate and EndDate) or ('" + endText + "' between StartDate and EndDate))");
            // Rebinding replaces the whole grid contents, so any row selection, or any filter
            // typed into the automatic filter row, applies to the new data.
            gridProd.DataSource = gridProdDT;
        }

        /// <summary>
        /// ShowDialog blocks until the entry form closes, and then the grid reloads whatever the
        /// dialog's result. A ban added there therefore shows up if it falls within the current
        /// dates.
        /// </summary>
        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            var insertFrom = new FrmProhibitGoodSaleEntry();
            insertFrom.ShowDialog();
            LoadData();
        }

        private void radMenuItem9_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Exports what gridProd currently holds through the shared Utility helper.
        /// </summary>
        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridProd, false);
        }

        /// <summary>
        /// Cancels the ban in the grid's current row after a Yes/No confirmation. Every value is
        /// read with gridProd.GetValue, which looks at the row under the cursor rather than at any
        /// checked rows.
        /// </summary>
        private void radMenuItem4_Click(object sender, EventArgs e)
        {
            var result = MessageBox.Show("آیا برای ابطال ممنوعیت مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                                         MessageBoxOptions.RightAlign);
            if (result == DialogResult.No)
            {
                return;
            }


            // All seven parameters are created first, so the lines below only fill in properties.
            // Their position in the array carries no meaning, because each one is named.
            var pr = new SqlParameter[7];
            for (int i = 0; i < pr.Length; i++)
            {
                pr[i] = new SqlParameter();
            }
            // The StatusID text is sent as an Int parameter. ADO.NET converts it when the command
            // runs, so a non-numeric cell would fail at that point.
            pr[1].Value = gridProd.GetValue("StatusID").ToString();
            pr[1].ParameterName = "@StatusID";
            pr[1].SqlDbType = SqlDbType.Int;

            pr[2].Value = gridProd.GetValue("GoodCode").ToString();
            pr[2].ParameterName = "@GoodCode";
            pr[2].SqlDbType = SqlDbType.NVarChar;

            pr[3].Value = 0;
            pr[3].ParameterName = "@OK";
            pr[3].SqlDbType = SqlDbType.Int;
            pr[3].Direction = ParameterDirection.Output;


            pr[4].Value = gridProd.GetValue("StartDate").ToString();
            pr[4].ParameterName = "@StartDate";
            pr[4].SqlDbType = SqlDbType.NVarChar;

            pr[5].Value = gridProd.GetValue("PCode").ToString();
            pr[5].ParameterName = "@PCode";
            pr[5].SqlDbType = SqlDbType.NVarChar;


            // The logged-in user's code goes to the procedure as the person who made the change.
            pr[6].Value = JMPUB.Pub1.MyUserCode;
            pr[6].ParameterName = "@UserCode";
            pr[6].SqlDbType = SqlDbType.NVarChar;

            // An nvarchar output parameter needs an explicit Size to hold what the procedure
            // writes. Here the error text is limited to 300 characters.
            pr[0].Value = 0;
            pr[0].ParameterName = "@ErrorMessage";
            pr[0].SqlDbType = SqlDbType.NVarChar;
            pr[0].Direction = ParameterDirection.Output;
            pr[0].Size = 300;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Cancel_ProhibitGoodSale", pr);
            // An @OK of 0 means the procedure refused. Its message is shown and the grid is left
            // as it was. Any other value reloads the grid.
            if (int.Parse(pr[3].Value.ToString()) == 0)
            {
                MessageBox.Show(pr[0].Value.ToString());
                return;
            }
            else
            {
                LoadData();
            }
        }

        /// <summary>
        /// Cancels every listed active ban after one confirmation, calling the procedure once per
        /// qualifying row.
        /// </summary>
        private void enuEbtaleHame_Click(object sender, EventArgs e)
        {
            var result = MessageBox.Show("آیا برای ابطال ممنوعیت ها مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                                         MessageBoxOptions.RightAlign);
            if (result == DialogResult.No)
            {
                return;
            }

            // Walks every grid row. It skips group headers and other non-record rows, as well as
            // rows with no first-cell value, an empty GoodCode or a ban not active (StatusID 1):
            // the procedure turns a cancelled ban active again.
            for (int i = 0; i <= gridProd.RowCount - 1; i++) // look for each row contineously 
            {
                if (gridProd.GetRow(i).RowType == RowType.Record)
                {
                    if (gridProd.GetRow(i).Cells[0].Value != null)
                    {
                        if (gridProd.GetRow(i).Cells["GoodCode"].Value.ToString() != "" && gridProd.GetRow(i).Cells["StatusID"].Value.ToString() == "1")
                        {


                            var pr = new SqlParameter[7];
                            for (int i1 = 0; i1 < pr.Length; i1++)
                            {
                                pr[i1] = new SqlParameter();
                            }
                            pr[1].Value = gridProd.GetRow(i).Cells["StatusID"].Value.ToString();
                            pr[1].ParameterName = "@StatusID";
                            pr[1].SqlDbType = SqlDbType.Int;

                            pr[2].Value = gridProd.GetRow(i).Cells["GoodCode"].Value.ToString();
                            pr[2].ParameterName = "@GoodCode";
                            pr[2].SqlDbType = SqlDbType.NVarChar;

                            pr[3].Value = 0;
                            pr[3].ParameterName = "@OK";
                            pr[3].SqlDbType = SqlDbType.Int;
                            pr[3].Direction = ParameterDirection.Output;


                            pr[4].Value = gridProd.GetRow(i).Cells["StartDate"].Value.ToString();
                            pr[4].ParameterName = "@StartDate";
                            pr[4].SqlDbType = SqlDbType.NVarChar;

                            pr[5].Value = gridProd.GetRow(i).Cells["PCode"].Value.ToString();
                            pr[5].ParameterName = "@PCode";
                            pr[5].SqlDbType = SqlDbType.NVarChar;


                            pr[6].Value = JMPUB.Pub1.MyUserCode;
                            pr[6].ParameterName = "@UserCode";
                            pr[6].SqlDbType = SqlDbType.NVarChar;

                            pr[0].Value = 0;
                            pr[0].ParameterName = "@ErrorMessage";
                            pr[0].SqlDbType = SqlDbType.NVarChar;
                            pr[0].Direction = ParameterDirection.Output;
                            pr[0].Size = 300;
                            Utility.ExecuteNonQuery(
                                Utility.cnn, CommandType.StoredProcedure, "S_Cancel_ProhibitGoodSale", pr);
                            // The loop stops at the first refusal. The grid is reloaded so that
                            // rows already changed show their new status. Calls that have already
                            // succeeded are not undone here.
                            if (int.Parse(pr[3].Value.ToString()) == 0)
                            {
                                MessageBox.Show(pr[0].Value.ToString());
                                LoadData();
                                return;

                            }
                        }
                    }
                }
            }
            // This point is reached only when no call was refused, including when no row
            // qualified, and the grid is then refreshed once.
            LoadData();
            

        }

        /// <summary>
        /// Reactivates every listed cancelled ban. It mirrors the cancel-all handler but selects
        /// StatusID 2 rows and passes 2 to the same procedure.
        /// </summary>
        private void enuEbtaleHameRet_Click(object sender, EventArgs e)
        {
            var result = MessageBox.Show("آیا برای فعال سازی مجدد ممنوعیت ها مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                                         MessageBoxOptions.RightAlign);
            if (result == DialogResult.No)
            {
                return;
            }

            // The row index runs over every grid row, and group headers are filtered out below. A
            // row being reactivated stays in the grid until the final reload, so the indexes stay
            // stable.
            for (int i = 0; i <= gridProd.RowCount - 1; i++) // look for each row contineously 
            {
                if (gridProd.GetRow(i).RowType == RowType.Record)
                {
                    if (gridProd.GetRow(i).Cells[0].Value != null)
                    {
                        // Only rows that have a GoodCode and are currently void (status 2) are
                        // sent, so active bans are left untouched.
                        if (gridProd.GetRow(i).Cells["GoodCode"].Value.ToString() != "" && gridProd.GetRow(i).Cells["StatusID"].Value.ToString() == "2")
                        {


                            var pr = new SqlParameter[7];
                            for (int i1 = 0; i1 < pr.Length; i1++)
                            {
                                pr[i1] = new SqlParameter();
                            }
                            pr[1].Value = gridProd.GetRow(i).Cells["StatusID"].Value.ToString();
                            pr[1].ParameterName = "@StatusID";
                            pr[1].SqlDbType = SqlDbType.Int;

                            pr[2].Value = gridProd.GetRow(i).Cells["GoodCode"].Value.ToString();
                            pr[2].ParameterName = "@GoodCode";
                            pr[2].SqlDbType = SqlDbType.NVarChar;

                            pr[3].Value = 0;
                            pr[3].ParameterName = "@OK";
                            pr[3].SqlDbType = SqlDbType.Int;
                            pr[3].Direction = ParameterDirection.Output;


                            pr[4].Value = gridProd.GetRow(i).Cells["StartDate"].Value.ToString();
                            pr[4].ParameterName = "@StartDate";
                            pr[4].SqlDbType = SqlDbType.NVarChar;

                            pr[5].Value = gridProd.GetRow(i).Cells["PCode"].Value.ToString();
                            pr[5].ParameterName = "@PCode";
                            pr[5].SqlDbType = SqlDbType.NVarChar;


                            pr[6].Value = JMPUB.Pub1.MyUserCode;
                            pr[6].ParameterName = "@UserCode";
                            pr[6].SqlDbType = SqlDbType.NVarChar;

                            pr[0].Value = 0;
                            pr[0].ParameterName = "@ErrorMessage";
                            pr[0].SqlDbType = SqlDbType.NVarChar;
                            pr[0].Direction = ParameterDirection.Output;
                            pr[0].Size = 300;
                            Utility.ExecuteNonQuery(
                                Utility.cnn, CommandType.StoredProcedure, "S_Cancel_ProhibitGoodSale", pr);
                            // As with cancel-all, the first refusal shows the procedure's message,
                            // refreshes the grid and ends the loop.
                            if (int.Parse(pr[3].Value.ToString()) == 0)
                            {
                                MessageBox.Show(pr[0].Value.ToString());
                                LoadData();
                                return;

                            }
                        }
                    }
                }
            }
            // Reached when every qualifying row succeeded or none qualified, then shows the
            // updated statuses.
            LoadData();

        }

    }
}
