/*
 * Lists customers in class types 2 and 3 that the current user's user type may access, and records
 * or cancels a ban on them receiving promotions. On Load the class combo is filled. The retrieve
 * button runs LoadData into gridBatch. Moving to a record row in gridBatch loads that customer's
 * history into gridLog. A link click on the Op column calls the stored procedure
 * S_Op_CustomerDenyToPromotion: gridBatch sends OpStatus 1 to add a ban, and gridLog sends
 * OpStatus 2 with the clicked RegID to cancel one. After a successful call gridBatch is reloaded.
 */
using Janus.Windows.GridEX;
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using ZenriRia.BaseForm;
using ZenriRia.BaseConfig;
using ZenriRia;
using System.Data.SqlClient;


namespace ZenriRia.DistributionSystem.Customer
{
    public partial class FrmDenyAssignPromotionToCustomer : Form
    {
        #region "Constructor"

        public FrmDenyAssignPromotionToCustomer()
        {
            InitializeComponent();
            Load += FrmCustomerHeader_Load;
        }
        #endregion

        #region "Event and Method"

        /// <summary>
        /// A first row with classcode 0 is prepended so the user can pick "all classes". LoadData
        /// treats the value "0" as no class filter.
        /// </summary>
        private void FrmCustomerHeader_Load(object sender, EventArgs e)
        {
            DataTable dt = Utility.DataAdapter(@"
select 0 classcode,N'همه گروه ها' classdesc
union all
             select classcode,classdesc from A_DetailClass where classtype in (2,3)");

            cmbGroup.DataSource = dt;
            cmbGroup.DisplayMember = "classdesc";
            cmbGroup.ValueMember = "classcode";
        }

        /// <summary>
        /// Builds extra AND clauses that are appended after the fixed WHERE of the query. Each
        /// filter is added only when its input parses as an int, so a non-numeric customer ID or
        /// class value is simply ignored.
        /// </summary>
        private void LoadData()
        {
            string where = "";
            // cc.OpStatus is the status of the customer's latest record, so checking this box
            // shows only customers who are banned right now.
            if (chkDenyCustomer.Checked)
            {
                where += @" and cc.OpStatus=1";
            }

            // The designer starts the selector's ID at "-1", and an empty ID also means no
            // customer is chosen.
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
            {
                int customerId;
                if (int.TryParse(ucCustomer.ID, out customerId))
                {
                    where += @" and i.DetailAccCode=" + customerId;
                }
            }

            // SelectedIndex is -1 when nothing is selected, and then SelectedValue is not read.
            if (cmbGroup.SelectedIndex > -1)
            {
                if (cmbGroup.SelectedValue.ToString() != "0")
                {
                    int classCode;
                    if (int.TryParse(cmbGroup.SelectedValue.ToString(), out classCode))
                    {
                        where += @" and t.ClassCode =" + classCode;
                    }
                }
            }

            // Derived table cc keeps, per CustomerID, only the row with the highest RegID
            // (ROW_NUMBER = 1). The left join keeps customers with no records, and the CASE maps
            // null or any value but 1 to 0. For example, RegID 5 with OpStatus 1 and RegID 8 with
            // OpStatus 2 give 0. The class subquery limits rows to classes with AllowFlag 1 for
            // the user's type. int.Parse throws if MyUserCode is not numeric.
            gridBatch.DataSource = Utility.DataAdapter(@"SELECT   i.groupid,i.DetailClass, t.ClassDesc, i.DetailAccCode, i.DetailAccDesc, 
N'ثبت ممنوعیت دریافت جایزه' Op ,(case cc.OpStatus when 1 then 1 else 0 end)OpStatus
FROM            A_DetailAccIdent AS i INNER JOIN
                         CompanyPersonIdent AS c ON i.DetailAccCode = c.CompanyCode INNER JOIN
                         A_DetailClass AS t ON i.DetailClass = t.ClassCode
left outer join (select  CustomerID, OpStatus  from (
SELECT ROW_NUMBER() over (partition by customerid order by RegID desc) id,  CustomerID, OpStatus 
FROM            S_CustomerDenyToPromotion) aa where id=1 ) cc on cc.CustomerID=i.DetailAccCode
WHERE        (t.ClassType in ( 2,3)) and i.DetailClass in (select classcode FROM            Z_UserSys INNER JOIN
                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode
						  AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode
						  where     (Z_UserSys.UserCode = " + int.Parse(JMPUB.Pub1.MyUserCode) + @") AND (I_UserTypeDetailClassAllow.AllowFlag = 1)) " + where);




        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            LoadData();
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// GetValue is read only on a Record row, so group or header rows never trigger a history
        /// load.
        /// </summary>
        private void gridBatch_CurrentCellChanged(object sender, EventArgs e)
        {
            if (gridBatch.RowCount > 0)
            {
                if (gridBatch.CurrentRow != null)
                {
                    if (gridBatch.CurrentRow.RowType == RowType.Record)
                    {
                        LoadLog(gridBatch.GetValue("DetailAccCode").ToString());
                    }
                }
            }
        }

        /// <summary>
        /// A non-numeric code returns without touching gridLog, so the previous customer's history
        /// stays on screen. Users are inner-joined on UserIDOk, so a record appears only if its
        /// creating user exists in Z_Users. The cancelling user is left-joined because that field
        /// may be empty.
        /// </summary>
        private void LoadLog(string p)
        {
            int customerId;
            if (!int.TryParse(p, out customerId)) return;

            gridLog.DataSource = Utility.DataAdapter(@"SELECT   CustomerID, OpStatus, UserIDOk, UserIDCancel,
LogDateOk, LogDateCancel, LogTimeOk, LogTimeCancel, RegID, u.UserName  UserNameOk, u2.UserName  UserNameCancel
,N'ابطال' Op
FROM            S_CustomerDenyToPromotion s inner join Z_Users AS u ON u.UserCode = s.UserIDOk
 left outer join Z_Users AS u2 ON u2.UserCode = s.UserIDCancel
where CustomerID=" + customerId);
        }

        /// <summary>
        /// Users who are not developers need write access on permission (1, 523). Without it the
        /// click is ignored and no message is shown.
        /// </summary>
        private void gridBatch_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            #region "Permission "
            if (!JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                int UserCode = int.Parse(JMPUB.Pub1.MyUserCode);
                if (!MainPage.GetPermision(UserCode, 1, 523).IsWrite) return;
            }
            #endregion

            if (e.Column == null) return;
            if (e.Column.DataMember == "Op")
            {

                DialogResult res = System.Windows.Forms.MessageBox.Show("آیا برای ممنوعیت مشتری انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (res == DialogResult.No)
                {
                    return;
                }

                // RegID 0 and OpStatus 1 ask the procedure to add a new ban. @OK and @ErrorMessage
                // are output parameters that are read back after the call.
                SqlParameter[] parm = new SqlParameter[6];
                for (int i = 0; i < parm.Length; i++)
                {
                    parm[i] = new SqlParameter();
                }

                parm[0].Value = 0;
                parm[0].ParameterName = "@RegID";
                parm[0].SqlDbType = System.Data.SqlDbType.Int;

                // The customer is taken from gridBatch's current row at the time of the click.
                parm[1].Value = gridBatch.GetValue("DetailAccCode").ToString();
                parm[1].ParameterName = "@CustomerID";
                parm[1].SqlDbType = System.Data.SqlDbType.Int;

                parm[2].Value = 1;
                parm[2].ParameterName = "@OpStatus";
                parm[2].SqlDbType = System.Data.SqlDbType.Int;


                parm[3].Value = 0;
                parm[3].ParameterName = "@OK";
                parm[3].SqlDbType = System.Data.SqlDbType.Int;
                parm[3].Direction = System.Data.ParameterDirection.Output;


                parm[4].Value = (JMPUB.Pub1.MyUserCode);
                parm[4].ParameterName = "@UserCode";
                parm[4].SqlDbType = System.Data.SqlDbType.Int;

                parm[5].Value = 0;
                parm[5].ParameterName = "@ErrorMessage";
                parm[5].SqlDbType = System.Data.SqlDbType.NVarChar;
                parm[5].Direction = System.Data.ParameterDirection.Output;
                parm[5].Size = 300;

                // ExecuteNonQuery fills the output parameters. The code below depends on @OK being
                // numeric after the call.
                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Op_CustomerDenyToPromotion", parm);

                // An @OK of 0 means the procedure refused, and its @ErrorMessage is shown.
                // Otherwise the grid is reloaded so the OpStatus column and the red styling
                // reflect the change.
                if (int.Parse((parm[3].Value.ToString())) == 0)
                {
                    MessageBox.Show((parm[5].Value.ToString()));
                }
                else
                {
                    LoadData();
                }
            }
        }

        /// <summary>
        /// Mirrors gridBatch_LinkClicked with the same permission check, but it cancels: it sends
        /// the clicked log row's RegID and OpStatus 2.
        /// </summary>
        private void gridLog_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            #region "Permission "
            if (!JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                int UserCode = int.Parse(JMPUB.Pub1.MyUserCode);
                if (!MainPage.GetPermision(UserCode, 1, 523).IsWrite) return;
            }
            #endregion

            if (e.Column == null) return;
            if (e.Column.DataMember == "Op")
            {

                DialogResult res = System.Windows.Forms.MessageBox.Show("آیا برای ابطال ممنوعیت مشتری مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (res == DialogResult.No)
                {
                    return;
                }

                SqlParameter[] parm = new SqlParameter[6];
                for (int i = 0; i < parm.Length; i++)
                {
                    parm[i] = new SqlParameter();
                }

                parm[0].Value = gridLog.GetValue("RegID").ToString();
                parm[0].ParameterName = "@RegID";
                parm[0].SqlDbType = System.Data.SqlDbType.Int;

                // The customer ID comes from gridBatch's current row, which matches the history in
                // gridLog as long as that row is still the one LoadLog was called for.
                parm[1].Value = gridBatch.GetValue("DetailAccCode").ToString();
                parm[1].ParameterName = "@CustomerID";
                parm[1].SqlDbType = System.Data.SqlDbType.Int;

                parm[2].Value = 2;
                parm[2].ParameterName = "@OpStatus";
                parm[2].SqlDbType = System.Data.SqlDbType.Int;


                parm[3].Value = 0;
                parm[3].ParameterName = "@OK";
                parm[3].SqlDbType = System.Data.SqlDbType.Int;
                parm[3].Direction = System.Data.ParameterDirection.Output;


                parm[4].Value = (JMPUB.Pub1.MyUserCode);
                parm[4].ParameterName = "@UserCode";
                parm[4].SqlDbType = System.Data.SqlDbType.Int;

                parm[5].Value = 0;
                parm[5].ParameterName = "@ErrorMessage";
                parm[5].SqlDbType = System.Data.SqlDbType.NVarChar;
                parm[5].Direction = System.Data.ParameterDirection.Output;
                parm[5].Size = 300;

                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Op_CustomerDenyToPromotion", parm);

                if (int.Parse((parm[3].Value.ToString())) == 0)
                {
                    MessageBox.Show((parm[5].Value.ToString()));
                }
                else
                {
                    LoadData();
                }
            }
        }

        /// <summary>
        /// A row whose latest status is 1, meaning currently banned, gets its own red bold style.
        /// Other rows keep the grid's default and alternating formatting.
        /// </summary>
        private void gridBatch_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType != RowType.Record) return;

            if (e.Row.Cells["OpStatus"].Value.ToString().Trim().Trim() == "1")
            {
                GridEXFormatStyle fs = new GridEXFormatStyle();
                fs.ForeColor = Color.Red;
                fs.FontBold = TriState.True;
                e.Row.RowStyle = fs;
            }

        }

        #endregion
    }
}
