/*
 * Lists return-prohibition records of goods for a chosen date period in a grid and lets the user
 * cancel one record or all listed records. LoadData runs one query of three unioned selects and
 * binds the result to gridProd. The grid is the state every other handler reads: row values become
 * parameters to the S_Cancel_ProhibitGoodRet stored procedure. Each handler that changes data
 * calls LoadData afterwards so the grid reflects the database. Success of each procedure call is
 * read from its @OK output, with a message taken from @ErrorMessage when @OK comes back 0.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using Microsoft.VisualBasic;
using ZenriRia.DistributionSystem.Sales;
using System.Data.SqlClient;
namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmProhibitGoodRetHeader : Form
    {
        public FrmProhibitGoodRetHeader()
        {
            InitializeComponent();
        }

        private void radMenuItem1_Click(object sender, EventArgs e)
        {
            LoadData();
        }
        /// <summary>
        /// Reloads the grid from the database for the period in startdate and enddate. No customer
        /// or distribution-center filter from ucCustomer or ucDS is applied here.
        /// </summary>
        private void LoadData()
        {
            // Single quotes are doubled because these two values are spliced straight into quoted
            // SQL literals below, and an unpaired quote would end the literal early. The same
            // dates are also passed unescaped as @SDate and @EDate, since parameters need no
            // quoting.
            string sDate = (startdate.TextDate ?? "").Replace("'", "''");
            string eDate = (enddate.TextDate ?? "").Replace("'", "''");
            DataTable dt = new DataTable();
            // The three selects share one column list, so the counterpart description is aliased
            // to DetailAccDesc in each one. PCode is resolved against A_DetailAccIdent in the
            // first select and against Inventory in the second. The third select, limited to
            // PGroupID 6, takes it from p.PGroupDesc. The WHERE keeps a prohibition that contains
            // the start date, contains the end date, or starts inside the period, which together
            // means any overlap. Example: a range of 1394/03/01–1394/03/10 is kept for a query of
            // 1394/03/05–1394/03/20.
            dt = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, @"SELECT      p.GoodCode, p.StartDate, p.EndDate, p.StatusID, p.UserLog, p.TimeLog, p.DateLog, p.UserCancelLog, p.TimeCancelLog, p.DateCancelLog, p.PCode, p.PGroupID, g.PGroupName, t.DetailAccDesc, 
                         gg.CatCode, gg.GoodName,gg.GName, z1.UserName, z2.UserName AS UserCancelName,p.Description,
(case  p.StatusID when 1 then N'فعال' when 2 then N'باطل' else '' end)StatusDesc
FROM            S_ProhibitGoodRet AS p INNER JOIN
                         S_PromotionPermisionPGroup AS g ON p.PGroupID = g.PGroupID INNER JOIN
                             (SELECT        DetailAccCode, DetailAccDesc
                                FROM            A_DetailAccIdent AS t2) AS t ON p.PCode = t.DetailAccCode INNER JOIN
                         GoodV AS gg ON p.GoodCode = gg.GoodCode INNER JOIN
                         Z_Users AS z1 ON p.UserLog = z1.UserCode LEFT OUTER JOIN
                         Z_Users AS z2 ON p.UserCancelLog = z2.UserCode
WHERE        (gg.CatCode = 11) and
 (('" + sDate + "' between StartDate and EndDate) or ('" + eDate + @"' between StartDate and EndDate) or (StartDate between @SDate and @EDate))
            union all
            SELECT      p.GoodCode, p.StartDate, p.EndDate, p.StatusID, p.UserLog, p.TimeLog, p.DateLog, p.UserCancelLog, p.TimeCancelLog, p.DateCancelLog, p.PCode, p.PGroupID, g.PGroupName, t.InvName DetailAccDesc, 
                         gg.CatCode, gg.GoodName,gg.GName, z1.UserName, z2.UserName AS UserCancelName,p.Description,
(case  p.StatusID when 1 then N'فعال' when 2 then N'باطل' else '' end)StatusDesc
FROM            S_ProhibitGoodRet AS p INNER JOIN
                         S_PromotionPermisionPGroup AS g ON p.PGroupID = g.PGroupID INNER JOIN
                         Inventory AS t ON p.PCode = t.InvCode INNER JOIN
                         GoodV AS gg ON p.GoodCode = gg.GoodCode INNER JOIN
                         Z_Users AS z1 ON p.UserLog = z1.UserCode LEFT OUTER JOIN
                         Z_Users AS z2 ON p.UserCancelLog = z2.UserCode
WHERE        (gg.CatCode = 11) and
 (('" + sDate + "' between StartDate and EndDate) or ('" + eDate + @"' between StartDate and EndDate) or (StartDate between @SDate and @EDate))
             union all
            SELECT      p.GoodCode, p.StartDate, p.EndDate, p.StatusID, p.UserLog, p.TimeLog, p.DateLog, p.UserCancelLog, p.TimeCancelLog, p.DateCancelLog, p.PCode, p.PGroupID, g.PGroupName, p.PGroupDesc DetailAccDesc, 
                         gg.CatCode, gg.GoodName,gg.GName, z1.UserName, z2.UserName AS UserCancelName,p.Description,
(case  p.StatusID when 1 then N'فعال' when 2 then N'باطل' else '' end)StatusDesc
FROM            S_ProhibitGoodRet AS p  INNER JOIN
                         S_PromotionPermisionPGroup AS g ON p.PGroupID = g.PGroupID INNER JOIN
                         GoodV AS gg ON p.GoodCode = gg.GoodCode INNER JOIN
                         Z_Users AS z1 ON p.UserLog = z1.UserCode LEFT OUTER JOIN
                         Z_Users AS z2 ON p.UserCancelLog = z2.UserCode
WHERE        (gg.CatCode = 11) and (p.PGroupID=6) and
 (('" + sDate + "' between StartDate and EndDate) or ('" + eDate + "' between StartDate and EndDate) or (StartDate between @SDate and @EDate))", new SqlParameter("@SDate", startdate.TextDate ?? ""), new SqlParameter("@EDate", enddate.TextDate ?? "")).Tables[0];
            // The grid's filters and column layout come from the designer layout, so the returned
            // column names must match it.
            gridProd.DataSource = dt;
        }

        /// <summary>
        /// Opens the entry form modally and reloads afterwards, whatever the dialog result, so a
        /// newly saved prohibition appears at once.
        /// </summary>
        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            FrmProhibitGoodRetEntry f = new FrmProhibitGoodRetEntry();
            f.ShowDialog();
            LoadData();
        }

        private void radMenuItem9_Click(object sender, EventArgs e)
        {
            this.Close();
        }



        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridProd, false);
        }

        /// <summary>
        /// Cancels the single prohibition on the grid's current row after the user confirms.
        /// </summary>
        private void radMenuItem4_Click(object sender, EventArgs e)
        {
            DialogResult res = MessageBox.Show("آیا برای ابطال ممنوعیت مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            // With YesNo buttons the only other answer is Yes, so the else branch is the confirmed
            // path.
            if (res == System.Windows.Forms.DialogResult.No)
            { }
            else
            {
                // Seven parameters are filled by index. Slot 0 is @ErrorMessage and slot 3 is @OK,
                // and both are outputs. The other slots carry the row key, its status and the
                // acting user.
                SqlParameter[] pc = new SqlParameter[7];

                for (int i = 0; i < pc.Length; i++)
                    pc[i] = new SqlParameter();

                // GetValue reads the named column of the grid's current row, so the record acted
                // on is whichever row has focus.
                pc[1].Value = gridProd.GetValue("StatusID").ToString();
                pc[1].ParameterName = "@StatusID";
                pc[1].SqlDbType = SqlDbType.Int;

                pc[2].Value = gridProd.GetValue("GoodCode").ToString();
                pc[2].ParameterName = "@GoodCode";
                pc[2].SqlDbType = SqlDbType.NVarChar;

                // @OK is an output; its starting value of 0 is what the failure test below
                // compares against.
                pc[3].Value = 0;
                pc[3].ParameterName = "@OK";
                pc[3].SqlDbType = SqlDbType.Int;
                pc[3].Direction = ParameterDirection.Output;

                pc[4].Value = gridProd.GetValue("StartDate").ToString();
                pc[4].ParameterName = "@StartDate";
                pc[4].SqlDbType = SqlDbType.NVarChar;

                pc[5].Value = gridProd.GetValue("PCode").ToString();
                pc[5].ParameterName = "@PCode";
                pc[5].SqlDbType = SqlDbType.NVarChar;

                // The acting user comes from the shared session value and not from the grid row.
                pc[6].Value = JMPUB.Pub1.MyUserCode;
                pc[6].ParameterName = "@UserCode";
                pc[6].SqlDbType = SqlDbType.NVarChar;

                // Size 300 must be set on the output string parameter so the procedure's message
                // fits when read back.
                pc[0].Value = 0;
                pc[0].ParameterName = "@ErrorMessage";
                pc[0].SqlDbType = SqlDbType.NVarChar;
                pc[0].Direction = ParameterDirection.Output;
                pc[0].Size = 300;
                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Cancel_ProhibitGoodRet", pc);
                // An @OK of 0 means the procedure refused the change. Its message is shown, and
                // the grid is not reloaded.
                if (int.Parse(pc[3].Value.ToString()) == 0)
                {
                    MessageBox.Show(pc[0].Value.ToString());
                }
                else
                {
                    LoadData();
                }
            }
        }

        /// <summary>
        /// Cancels every prohibition currently listed in the grid, one procedure call per record
        /// row.
        /// </summary>
        private void enuEbtaleHame_Click(object sender, EventArgs e)
        {
            DialogResult res = MessageBox.Show("آیا برای ابطال ممنوعیت ها مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (res == System.Windows.Forms.DialogResult.No)
            { }
            else
            {
                // RowCount covers the rows the grid currently shows, so automatic filtering and
                // grouping decide which prohibitions are sent.
                for (int i = 0; i <= gridProd.RowCount - 1; i++)
                {
                    // Group header and other non-record rows carry no prohibition key and are
                    // skipped.
                    if (gridProd.GetRow(i).RowType == RowType.Record)
                    {
                        // Rows with a null first cell or an empty GoodCode are also skipped rather
                        // than sent to the procedure.
                        if (gridProd.GetRow(i).Cells[0].Value != null)
                        {
                            if (gridProd.GetRow(i).Cells["GoodCode"].Value.ToString() != "" )
                            {
                                SqlParameter[] pc = new SqlParameter[7];

                                for (int j = 0; j < pc.Length; j++)
                                    pc[j] = new SqlParameter();

                                pc[1].Value = gridProd.GetRow(i).Cells["StatusID"].Value.ToString();
                                pc[1].ParameterName = "@StatusID";
                                pc[1].SqlDbType = SqlDbType.Int;

                                pc[2].Value = gridProd.GetRow(i).Cells["GoodCode"].Value.ToString();
                                pc[2].ParameterName = "@GoodCode";
                                pc[2].SqlDbType = SqlDbType.NVarChar;

                                pc[3].Value = 0;
                                pc[3].ParameterName = "@OK";
                                pc[3].SqlDbType = SqlDbType.Int;
                                pc[3].Direction = ParameterDirection.Output;

                                pc[4].Value = gridProd.GetRow(i).Cells["StartDate"].Value.ToString();
                                pc[4].ParameterName = "@StartDate";
                                pc[4].SqlDbType = SqlDbType.NVarChar;

                                pc[5].Value = gridProd.GetRow(i).Cells["PCode"].Value.ToString();
                                pc[5].ParameterName = "@PCode";
                                pc[5].SqlDbType = SqlDbType.NVarChar;

                                pc[6].Value = JMPUB.Pub1.MyUserCode;
                                pc[6].ParameterName = "@UserCode";
                                pc[6].SqlDbType = SqlDbType.NVarChar;

                                pc[0].Value = 0;
                                pc[0].ParameterName = "@ErrorMessage";
                                pc[0].SqlDbType = SqlDbType.NVarChar;
                                pc[0].Direction = ParameterDirection.Output;
                                pc[0].Size = 300;
                                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Cancel_ProhibitGoodRet", pc);
                                // The first refusal stops the loop. Rows already processed stay
                                // changed, and later rows are not attempted. The grid is reloaded
                                // so it shows that partial result.
                                if (int.Parse(pc[3].Value.ToString()) == 0)
                                {
                                    MessageBox.Show(pc[0].Value.ToString());
                                    LoadData();
                                    return;
                                }
                            }
                        }
                    }
                }
                // Reached only when no call reported failure.
                LoadData();
            }
        }

        /// <summary>
        /// Starts disabled in the designer layout. It walks the record rows exactly like the bulk
        /// cancel above, with the same skips and stop-on-first-failure rule.
        /// </summary>
        private void enuEbtaleHameRet_Click(object sender, EventArgs e)
        {
            DialogResult res = MessageBox.Show("آیا برای فعال سازی مجدد ممنوعیت ها مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (res == System.Windows.Forms.DialogResult.No)
            { }
            else
            {
                for (int i = 0; i <= gridProd.RowCount - 1; i++)
                {
                    if (gridProd.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridProd.GetRow(i).Cells[0].Value != null)
                        {
                            if (gridProd.GetRow(i).Cells["GoodCode"].Value.ToString() != "")
                            {
                                SqlParameter[] pc = new SqlParameter[7];

                                for (int j = 0; j < pc.Length; j++)
                                    pc[j] = new SqlParameter();

                                pc[1].Value = gridProd.GetRow(i).Cells["StatusID"].Value.ToString();
                                pc[1].ParameterName = "@StatusID";
                                pc[1].SqlDbType = SqlDbType.Int;

                                pc[2].Value = gridProd.GetRow(i).Cells["GoodCode"].Value.ToString();
                                pc[2].ParameterName = "@GoodCode";
                                pc[2].SqlDbType = SqlDbType.NVarChar;

                                pc[3].Value = 0;
                                pc[3].ParameterName = "@OK";
                                pc[3].SqlDbType = SqlDbType.Int;
                                pc[3].Direction = ParameterDirection.Output;

                                pc[4].Value = gridProd.GetRow(i).Cells["StartDate"].Value.ToString();
                                pc[4].ParameterName = "@StartDate";
                                pc[4].SqlDbType = SqlDbType.NVarChar;

                                pc[5].Value = gridProd.GetRow(i).Cells["PCode"].Value.ToString();
                                pc[5].ParameterName = "@PCode";
                                pc[5].SqlDbType = SqlDbType.NVarChar;

                                pc[6].Value = JMPUB.Pub1.MyUserCode;
                                pc[6].ParameterName = "@UserCode";
                                pc[6].SqlDbType = SqlDbType.NVarChar;

                                pc[0].Value = 0;
                                pc[0].ParameterName = "@ErrorMessage";
                                pc[0].SqlDbType = SqlDbType.NVarChar;
                                pc[0].Direction = ParameterDirection.Output;
                                pc[0].Size = 300;
                                // Calls the same S_Cancel_ProhibitGoodRet procedure with the same
                                // parameters as the cancel handlers. The row's own StatusID is
                                // sent, and the procedure decides the outcome from it.
                                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Cancel_ProhibitGoodRet", pc);
                                if (int.Parse(pc[3].Value.ToString()) == 0)
                                {
                                    MessageBox.Show(pc[0].Value.ToString());
                                    LoadData();
                                    return;
                                }
                            }
                        }
                    }
                }
                // Reloads after every eligible row has succeeded, so the grid shows the new
                // statuses.
                LoadData();
            }
        }

    }
}
