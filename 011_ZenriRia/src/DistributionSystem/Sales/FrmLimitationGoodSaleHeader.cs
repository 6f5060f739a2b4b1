/*
 * Lists sales limitations whose date range overlaps the range picked in the two calendars, and
 * shows the goods and detail rows of whichever limitation is selected in gridProd. LoadData builds
 * the main list and is called again after every change: new entry, cancel, activate, delete,
 * applying a goods filter and clearing it. DTGoodCode holds the goods filter shared by all these
 * paths; it is created in the Load handler, so LoadData can read it before any filter is chosen.
 * When Pub1.objConnect.DeveloperFlag is set, the permission checks are skipped and the list is not
 * limited to the PCode values the user type may see. Cancel and activate go through stored
 * procedures, while delete removes the rows directly with three DELETE commands.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Data.SqlClient;
using JMPUB;
using ZenriRia.BaseForm;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmLimitationGoodSaleHeader : Form
    {
        public FrmLimitationGoodSaleHeader()
        {
            InitializeComponent();

            
        }
        /// <summary>
        /// Runs the search for the dates and goods filter currently set; the menu item has no other
        /// effect.
        /// </summary>
        private void radMenuItem1_Click(object sender, EventArgs e)
        {
            LoadData();
        }
        /// <summary>
        /// Fills gridProd with one row per matching limitation, plus display text mapped from the
        /// LimitStatus and LimitType codes; unknown codes map to an empty string. A limitation
        /// matches when its StartDate–EndDate range overlaps the picked range. There are four
        /// tests: either picked date falls inside the stored range, or the stored start or end
        /// falls inside the picked range. For example, stored 1394/03/01–1394/03/10 with picked
        /// 1394/03/05–1394/03/20 matches through the first test. Dates are compared as text, so the
        /// zero-padded year/month/day form is what keeps the text order the same as the date order.
        /// </summary>
        private void LoadData()
        {
            DataTable DT= new DataTable();
            // The developer query joins only the goods table, so a limitation with several goods
            // can appear once per good. The other query uses DISTINCT over its joins to goods and
            // details, and it keeps only limitations that have a detail row whose PCode is an
            // inventory code allowed for the user type. A PCode is also kept when it is a detail
            // account of ClassType 2 in a class the user type is allowed.
            if (Pub1.objConnect.DeveloperFlag)
                DT = Utility.DataAdapter(@" SELECT    S_SalesLimitation.LimitID, StartDate, EndDate, LimitAmount, LimitType, LimitStatus,UserCode
,(case LimitStatus when 1 then N'فعال'  when 2 then N'غیر فعال'  else '' end) LimitStatusDesc
,(case LimitType when 1 then N'سطر فاکتور'  when 2 then N'روزانه'  when 3 then N'ماهیانه' when 4 then N'سرجمع بازه' else '' end) LimitTypeDesc
FROM            S_SalesLimitation INNER JOIN S_SaleLimitationGoodCode SG ON S_SalesLimitation.LimitID = SG.LimitID
WHERE       (('" + startdate.TextDate.Replace("'", "''") + "' between StartDate and EndDate) or ('" + enddate.TextDate.Replace("'", "''") + "' between StartDate and EndDate) Or (StartDate between '" + startdate.TextDate.Replace("'", "''") + "' and '" + enddate.TextDate.Replace("'", "''") + "') or (EndDate between '" + startdate.TextDate.Replace("'", "''") + "' and '" + enddate.TextDate.Replace("'", "''") + "'))" + (DTGoodCode.Rows.Count > 0 ? "  And (  SG.GoodCode IN ('" + string.Join("','", Array.ConvertAll(DTGoodCode.Select(), r => r["GoodCode"].ToString().Replace("'", "''"))) + "'))" : ""));

            else
                 DT = Utility.DataAdapter(@" SELECT Distinct   SL.LimitID, StartDate, EndDate, LimitAmount, LimitType, LimitStatus,UserCode
,(case LimitStatus when 1 then N'فعال'  when 2 then N'غیر فعال'  else '' end) LimitStatusDesc
,(case LimitType when 1 then N'سطر فاکتور'  when 2 then N'روزانه'  when 3 then N'ماهیانه' when 4 then N'سرجمع بازه' else '' end) LimitTypeDesc
FROM            S_SalesLimitation SL INNER JOIN dbo.S_SalesLimitationDetails SLD ON SL.LimitID = SLD.LimitID INNER JOIN S_SaleLimitationGoodCode SG ON SL.LimitID = SG.LimitID
WHERE       (('"+startdate.TextDate.Replace("'", "''")+"' between StartDate and EndDate) or ('" + enddate.TextDate.Replace("'", "''") + "' between StartDate and EndDate) Or (StartDate between '" + startdate.TextDate.Replace("'", "''") + "' and '" + enddate.TextDate.Replace("'", "''") + "') or (EndDate between '" + startdate.TextDate.Replace("'", "''") + "' and '" + enddate.TextDate.Replace("'", "''") + "'))" + (DTGoodCode.Rows.Count > 0 ? " And (  SG.GoodCode IN ('" + string.Join("','", Array.ConvertAll(DTGoodCode.Select(), r => r["GoodCode"].ToString().Replace("'", "''"))) + "'))" : "") +"  And  ( PCode IN (SELECT InvCode FROM dbo.I_UserTypeInvAllow  I WHERE UserTypeCode = " + Pub1.objConnect.UserTypeCode.ToString() + " AND SysCode = " + Pub1.objConnect.SystemCode.ToString() + " AND AllowFlag = 1 ) OR     pcode IN (SELECT DISTINCT  CD.DetailAccCode   FROM    dbo.CompanyPersonIdent CP  INNER JOIN dbo.A_DetailAccIdent CD ON CP.CompanyCode = CD.DetailAccCode  INNER JOIN dbo.I_UserTypeDetailClassAllow CDA ON CD.DetailClass =CDA.ClassCode  INNER JOIN dbo.A_DetailClass CDC ON CDA.ClassCode = CDC.ClassCode  WHERE    AllowFlag = 1  AND SysCode = " + Pub1.objConnect.SystemCode.ToString() + " AND UserTypeCode = " + Pub1.objConnect.UserTypeCode.ToString() + "  AND ClassType = 2 ))  ");

            // Rebinding replaces the whole list, so the current row moves and
            // gridProd_CurrentCellChanged reloads the side grids.
            gridProd.DataSource = DT ;
        }

        /// <summary>
        /// Opens the entry form modally, and the reload only runs after it closes, so a newly saved
        /// limitation shows up in the list.
        /// </summary>
        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            FrmLimitationGoodSaleEntry FrmLimitationGoodSaleEntry = new FrmLimitationGoodSaleEntry();
            FrmLimitationGoodSaleEntry.ShowDialog();
            LoadData();
        }

        private void radMenuItem9_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Exports the rows currently in gridProd; the false argument is passed through unchanged.
        /// </summary>
        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridProd, false);
        }

        /// <summary>
        /// Cancels the selected limitation after a Yes/No confirmation; answering No does nothing.
        /// The action uses the LimitID and UserCode of the current gridProd row.
        /// </summary>
        private void radMenuItem4_Click(object sender, EventArgs e)
        {
            DialogResult myResult;
            myResult = MessageBox.Show("آیا برای ابطال سهمیه مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (myResult == DialogResult.No)
            {
            }

            else
            {
                // For non-developers, the permission lookup runs for second arguments 5, 1, 2, 3
                // and 4, each with 512. Cancelling is refused only when none of the five results
                // grants IsDel. When the row was entered under another UserCode, at least one of
                // them must also grant IsWriteAll.
                if (!Pub1.objConnect.DeveloperFlag)
                {
                if (!MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 512).IsDel)
                        {
                            MessageBox.Show("شما دسترسی به ابطال ندارید");
                            return;
                        }
                if (gridProd.GetValue("UserCode").ToString()!=null )
                            if (gridProd.GetValue("UserCode").ToString() != Pub1.MyUserCode)
                            {
                        if (!MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 512).IsWriteAll)
                        {
                            MessageBox.Show("شما دسترسی به ابطال اطلاعات دیگران ندارید");
                            return;
                        }

                            }
                }


                // All four parameters are created first and then filled in by index, so their
                // order here has to match the indexes read back after the call.
                SqlParameter[] parameterDescription;
                parameterDescription = new SqlParameter[4];
                for (int i = 0; i < parameterDescription.Length; i++)
                {
                    parameterDescription[i] = new SqlParameter();
                }
                parameterDescription[0].Value = 0;
                parameterDescription[0].ParameterName = "@ErrorMessage";
                parameterDescription[0].SqlDbType = SqlDbType.NVarChar;
                parameterDescription[0].Direction = ParameterDirection.Output;
                // Output size for the procedure's message; a longer message would be cut to 300
                // characters.
                parameterDescription[0].Size = 300;
                parameterDescription[1].Value = gridProd.GetValue("LimitID").ToString();
                parameterDescription[1].ParameterName = "@LimitID";
                parameterDescription[1].SqlDbType = SqlDbType.Int;
                parameterDescription[2].Value = Pub1.MyUserCode;
                parameterDescription[2].ParameterName = "@UserCode";
                parameterDescription[2].SqlDbType = SqlDbType.NVarChar;
                parameterDescription[3].Value = 0;

                parameterDescription[3].ParameterName = "@OK";
                parameterDescription[3].SqlDbType = SqlDbType.Int;
                parameterDescription[3].Direction = ParameterDirection.Output;

                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Cancel_LimitationGoodSale", parameterDescription);

                // @OK = 0 means the procedure refused the action, and its @ErrorMessage is shown
                // to the user. Any other value reloads the list so the new status appears.
                if (int.Parse(parameterDescription[3].Value.ToString()) == 0)
                {
                    MessageBox.Show(parameterDescription[0].Value.ToString());
                }
                else
                { LoadData(); }

            }
           
        }



        /// <summary>
        /// Runs on every change of the current cell, so moving between columns of the same row
        /// repeats both queries. Only data rows trigger the load; group or other row types and an
        /// empty grid leave the side grids as they are.
        /// </summary>
        private void gridProd_CurrentCellChanged(object sender, EventArgs e)
        {

            if (gridProd.RowCount>0)
            {
                if (gridProd.CurrentRow!=null )
                {
                    if (gridProd.CurrentRow.RowType==Janus.Windows.GridEX.RowType.Record )
                    {
                        LoadGood(gridProd.GetValue("LimitID").ToString());
                        LoadPCode(gridProd.GetValue("LimitID").ToString());
                    }
                     
                 }
            
            }
          
        }

        /// <summary>
        /// Fills gridGood with the goods attached to limitation p, giving the good's code as ID and
        /// its name as Value.
        /// </summary>
        private void LoadGood(string p)
        {
            gridGood.DataSource = Utility.DataAdapter(@"SELECT   LimitID, g.GoodCode ID,g.goodname Value
FROM            S_SaleLimitationGoodCode l inner join good g on g.goodcode=l.goodcode
where limitid=" + p + "");
        }
        /// <summary>
        /// Fills gridPcode with the detail rows of limitation p: each row's PCode, group id and
        /// name.
        /// </summary>
        private void LoadPCode(string p)
        {
            gridPcode.DataSource = Utility.DataAdapter(@"SELECT       LimitDetailID, LimitID, PCode, PGroupID, PName
FROM            S_SalesLimitationDetails where limitid=" + p + "");
        }
        /// <summary>
        /// Activates the selected limitation, following the same steps as cancel with a different
        /// procedure. The permission check uses IsMod instead of IsDel, and IsWriteAll is still
        /// required for rows entered by another user.
        /// </summary>
        private void radMenuItem3_Click(object sender, EventArgs e)
        {
            DialogResult myResult;
            myResult = MessageBox.Show("آیا برای فعال کردن سهمیه مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (myResult == DialogResult.No)
            {
            }

            else
            {
                if (!Pub1.objConnect.DeveloperFlag)
                {
                    if (!MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 512).IsMod && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 512).IsMod && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 512).IsMod && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 512).IsMod && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 512).IsMod)
                    {
                        MessageBox.Show("شما دسترسی به اصلاح و فعال سازی ندارید");
                        return;
                    }
                    if (gridProd.GetValue("UserCode").ToString() != null)
                        if (gridProd.GetValue("UserCode").ToString() != Pub1.MyUserCode)
                        {
                            if (!MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 512).IsWriteAll)
                            {
                                MessageBox.Show("شما دسترسی به اصلاح و فعال سازی اطلاعات دیگران ندارید");
                                return;
                            }

                        }
                }


                SqlParameter[] parameterDescription;
                parameterDescription = new SqlParameter[4];
                for (int i = 0; i < parameterDescription.Length; i++)
                {
                    parameterDescription[i] = new SqlParameter();
                }
                parameterDescription[0].Value = 0;
                parameterDescription[0].ParameterName = "@ErrorMessage";
                parameterDescription[0].SqlDbType = SqlDbType.NVarChar;
                parameterDescription[0].Direction = ParameterDirection.Output;
                parameterDescription[0].Size = 300;
                parameterDescription[1].Value = gridProd.GetValue("LimitID").ToString();
                parameterDescription[1].ParameterName = "@LimitID";
                parameterDescription[1].SqlDbType = SqlDbType.Int;
                parameterDescription[2].Value = Pub1.MyUserCode;
                parameterDescription[2].ParameterName = "@UserCode";
                parameterDescription[2].SqlDbType = SqlDbType.NVarChar;
                parameterDescription[3].Value = 0;

                parameterDescription[3].ParameterName = "@OK";
                parameterDescription[3].SqlDbType = SqlDbType.Int;
                parameterDescription[3].Direction = ParameterDirection.Output;

                // Parameter layout and result handling are the same as in the cancel handler: @OK
                // = 0 shows @ErrorMessage, and any other value reloads.
                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Active_LimitationGoodSale", parameterDescription);

                if (int.Parse(parameterDescription[3].Value.ToString()) == 0)
                {
                    MessageBox.Show(parameterDescription[0].Value.ToString());
                }
                else
                { LoadData(); }
            }
           
        }

        /// <summary>
        /// Permanently deletes the selected limitation. The permission rules are the same as for
        /// cancel: IsDel in at least one of the five lookups, plus IsWriteAll for another user's
        /// row.
        /// </summary>
        private void radMenuItem5_Click(object sender, EventArgs e)
        {
            DialogResult myResult;
            myResult = MessageBox.Show("به دلیل حذف فیزیکی امکان بازگشت وجود ندارد آیا برای حذف سهمیه مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (myResult == DialogResult.No)
            {
            }

            else
            {
                if (!Pub1.objConnect.DeveloperFlag)
                {
                    if (!MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 512).IsDel && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 512).IsDel)
                    {
                        MessageBox.Show("شما دسترسی به حذف ندارید");
                        return;
                    }
                    if (gridProd.GetValue("UserCode").ToString() != null)
                        if (gridProd.GetValue("UserCode").ToString() != Pub1.MyUserCode)
                        {
                            if (!MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 512).IsWriteAll && !MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 512).IsWriteAll)
                            {
                                MessageBox.Show("شما دسترسی به حذف اطلاعات دیگران ندارید");
                                return;
                            }

                        }
                }

               

                // Goods rows are removed first, then detail rows, then the limitation itself, so
                // no child rows are left pointing at a LimitID that is gone. Each step only runs
                // if the previous command reported success, and the first failure stops the chain
                // with a message naming its table.
                if (Utility.ExecutCommand(@"DELETE FROM    S_SaleLimitationGoodCode
                     WHERE        (LimitID = " + gridProd.GetValue("LimitID").ToString() + ")"))
                {


                    if (Utility.ExecutCommand(@"DELETE FROM    S_SalesLimitationDetails
                     WHERE        (LimitID = " + gridProd.GetValue("LimitID").ToString() + ")"))
                    {



                        if (Utility.ExecutCommand(@"DELETE FROM    S_SalesLimitation
                     WHERE        (LimitID = " + gridProd.GetValue("LimitID").ToString() + ")"))

                            LoadData();

                        else
                        {
                            MessageBox.Show("خطا در حذف S_SalesLimitation"); }
                    }
                    else
                    {
                        MessageBox.Show("خطا در حذف S_SalesLimitationDetails");
                    }
                }
                else
                {
                    MessageBox.Show("خطا در حذف S_SaleLimitationGoodCode ");
                }
            }
        }

        /// <summary>
        /// Replaces the goods filter with products picked in the multi-select selector and then
        /// reloads the list. The side grids and the old filter are cleared before the selector
        /// opens. So if the selector returns no table, the method returns with the filter already
        /// empty, but gridProd still shows the previous result until the next search.
        /// </summary>
        private void radButton2_Click(object sender, EventArgs e)
        {
            gridGood.DataSource = null;
            gridPcode.DataSource = null ;
            DTGoodCode = new DataTable();


            if (DTGoodCode.Columns["GoodCode"] == null)
            {
                DTGoodCode.Columns.Add("GoodCode");
            }

            ZenriRia.UC.FrmShowDataSelector IDMShow = new ZenriRia.UC.FrmShowDataSelector();
            IDMShow.MultiSelect = true;
            IDMShow.TName = UCSelector.TableMainName.Product;
            IDMShow.ShowDialog();

            if (IDMShow.DT == null)
            {
                return;
            }

            // Copies only each selected row's ID into the single GoodCode column. LoadData turns
            // these values into the quoted IN list for SG.GoodCode.
            for (int i = 0; i < IDMShow.DT.Rows.Count; i++)
            {
                DataRow objDataRow = DTGoodCode.NewRow();
                objDataRow[0] = IDMShow.DT.Rows[i]["ID"].ToString() ;

                DTGoodCode.Rows.Add(objDataRow);
            }

            LoadData();
        }

        /// <summary>
        /// Creates an empty DTGoodCode with its GoodCode column. Without it, LoadData would fail on
        /// the first search when it reads Rows.Count.
        /// </summary>
        private void FrmLimitationGoodSaleHeader_Load(object sender, EventArgs e)
        {
            gridGood.DataSource = null;
            gridPcode.DataSource = null;
            DTGoodCode = new DataTable();


            if (DTGoodCode.Columns["GoodCode"] == null)
            {
                DTGoodCode.Columns.Add("GoodCode");
            }
        }

        /// <summary>
        /// Clears the goods filter. With an empty DTGoodCode, LoadData leaves out the GoodCode
        /// condition and lists limitations for all goods again.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            gridGood.DataSource = null;
            gridPcode.DataSource = null;
            DTGoodCode = new DataTable();
            DTGoodCode.Columns.Add("GoodCode");


            LoadData();
        }
    }
    
}
