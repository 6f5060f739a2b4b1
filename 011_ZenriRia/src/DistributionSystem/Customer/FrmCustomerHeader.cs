/*
 * Lists customers in a read-only grid, filtered by the customer selector, the active and inactive
 * boxes and the class combo, and opens the customer entry form to add or edit one. Load sets menu
 * permissions and fills the combo. The retrieve and edit items both run LoadData, which adds the
 * chosen filters to one query limited to the classes the user's type allows. Edit reloads first
 * and hands the refreshed current row to the entry form.
 */
using System;
using System.Windows.Forms;
using ZenriRia.BaseForm;
using Janus.Windows.GridEX;
using System.Data;
using JMPUB;
namespace ZenriRia.DistributionSystem.Customer
{
    public partial class FrmCustomerHeader : Form
    {
        public FrmCustomerHeader()
        {
            InitializeComponent();
            this.Load += new EventHandler(FrmCustomerHeader_Load);
        }

        private void FrmCustomerHeader_Load(object sender, EventArgs e)
        {
            // With the developer flag set, the three menu items keep their designer state, which
            // leaves them enabled.
            if (JMPUB.Pub1.objConnect.DeveloperFlag == false)
            {
                int i = int.Parse(Pub1.MyUserCode);
                // New needs IsWriteAll, edit needs IsWrite and delete needs IsDel, each read for
                // the same user and arguments.
                radMenuItem2.Enabled = MainPage.GetPermision(i, 1, 515).IsWriteAll;
                radMenuItem3.Enabled = MainPage.GetPermision(i, 1, 515).IsWrite;
                radMenuItem4.Enabled = MainPage.GetPermision(i, 1, 515).IsDel;
            }
            DataTable dt = Utility.DataAdapter("select classcode,classdesc from A_DetailClass where classtype=2");
            cmbGroup.DataSource = dt;
            cmbGroup.DisplayMember = "classdesc";
            cmbGroup.ValueMember = "classcode";
            // Binding selects the first class, so resetting to -1 leaves none chosen and LoadData
            // adds no class clause until the user picks one.
            cmbGroup.SelectedIndex = -1;
        }
        private void radMenuItem1_Click(object sender, EventArgs e)
        {
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            LoadData();
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }

        private void LoadData()
        {
            string strWhere = "";
            // Empty and "-1", the selector's design-time ID, both mean no customer. A non-numeric
            // ID makes TryParse leave 0, giving DetailAccCode=0.
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
            {
                long customerCode;
                long.TryParse(ucCustomer.ID, out customerCode);
                strWhere += " and i.DetailAccCode=" + customerCode + "";
            }
            // Only one box checked adds a status clause. Both checked or both cleared add none, so
            // every status is listed.
            if (chkActive.Checked == true && chkDeActive.Checked == false)
            {
                strWhere += " and c.ForiegnStatus<>1";
            }
            if (chkActive.Checked == false && chkDeActive.Checked == true)
            {
                strWhere += " and c.ForiegnStatus=1";
            }
            if (cmbGroup.SelectedIndex > -1)
            {
                strWhere += " and t.ClassCode =" + cmbGroup.SelectedValue + "";
            }
            // Each clause in strWhere starts with " and", so it can follow the IN subquery
            // directly. The developer flag is compared as text: a true bool prints "True", so
            // 'True'='True' holds and, being OR'd after the user and AllowFlag conditions, lets
            // the subquery return classes regardless of them.
            gridBatch.DataSource = Utility.DataAdapter(@"SELECT   i.groupid,i.DetailClass, t.ClassDesc, i.DetailAccCode, i.DetailAccDesc, 
c.EconomicCode, c.Manager, c.ActArea, c.Address, c.Tel, c.Fax, c.Dsc1, c.Dsc2,
(case when isnull(c.Dsc3,0)<=0 then null else cast(c.Dsc3 as bigint) end) Dsc3
, c.Dsc4, c.OtherSpec, c.FactoryAdd,D.DetailAccDesc AS VisitorName,
c.creditDate, c.pType, c.idNo, c.IssuePlace, c.BDate,BankName,Spec11, 
                         c.BPlace, c.FatherName, c.LawyerCode, c.StockMarketCode, c.PIN, c.Account,
c.BankName, c.Mobile, c.EMail, c.FName, c.AccountType, c.BranchCode, c.PersonImage, c.ForiegnStatus, c.Login, c.PassWord, 
                         isnull(c.CityCode,0)CityCode, c.BirthDate, c.Spec10, c.Spec11, c.Spec12, c.Spec13, c.Spec14, c.Spec15,
c.Spec16, c.Spec17, c.Spec18, c.Spec19, c.Spec20, c.Spec21, c.Spec22, c.Dsc7, c.Dsc8, c.Dsc9, c.Dsc10, c.Spec23, 
                         c.Spec24, c.Spec25, c.Spec26, c.Spec28, c.Spec29, c.Spec30, c.Spec31,c.Spec34, c.Spec27,c.Spec32,c.Spec48,c.Spec49,
-- c.Spec34, c.Spec33
c.Spec35, c.Spec36,IsNull(IsBlock,0) IsBlock,isnull(c.Spec45,'') as Spec45 ,
c.Spec37, c.Spec38, isnull(c.Spec39,0)Spec39 , isnull(c.Spec40,0)Spec40, isnull(c.Spec41,0)Spec41, isnull(c.Spec42,0)Spec42, isnull(c.Spec43,0)Spec43,isnull(c.Spec34,0)Spec34,isnull(c.Spec44,0)Spec44,isnull(c.Spec46,0)Spec46,isnull(c.IssuePlace,0)IssuePlace,
--c.Spec41, c.Spec42,
(case c.ForiegnStatus when 0 then N'فعال' else N'غیر فعال' end)ForiegnStatusDesc
FROM            A_DetailAccIdent AS i INNER JOIN
                         CompanyPersonIdent AS c ON i.DetailAccCode = c.CompanyCode INNER JOIN
                         A_DetailClass AS t ON i.DetailClass = t.ClassCode LEFT OUTER  JOIN dbo.A_DetailAccIdent D ON c.ActArea = D.DetailAccCode
WHERE        (t.ClassType = 2) and i.DetailClass in (select classcode FROM            Z_UserSys INNER JOIN
                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode
						  AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode
						  where     (Z_UserSys.UserCode = " + Pub1.MyUserCode + ") AND (I_UserTypeDetailClassAllow.AllowFlag = 1) or   ('True'='" + Pub1.objConnect.DeveloperFlag + "')) " + strWhere + "");
        }
        private void radMenuItem9_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(this.gridBatch, false);
        }

        private void radMenuItem3_Click(object sender, EventArgs e)
        {
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            // The row's key is taken before the reload so its row can be reselected, and the
            // entry form then reads the reloaded values.
            object key = gridBatch.GetValue("DetailAccCode");
            LoadData();
            // Makes current the row whose key matches the one saved before the reload. If none
            // matches, the current row stays where the reload left it.
            foreach (GridEXRow myRow in gridBatch.GetRows())
            {
                if (object.Equals(myRow.Cells["DetailAccCode"].Value, key))
                {
                    gridBatch.MoveTo(myRow);
                    break;
                }
            }
            // With no current row, for example after an empty result, there is nothing to edit, so
            // the cursor is restored and no form opens.
            if (gridBatch.GetValue("DetailAccCode") == null)
            {
                this.Cursor = System.Windows.Forms.Cursors.Default;
                return;
            }
            // The entry form gets the key, the name and the whole current row. It is shown
            // modeless, so this grid is not reloaded after the edit.
            FrmCustomerEntry frm = new FrmCustomerEntry();
            frm.Customer = gridBatch.GetValue("DetailAccCode").ToString();
            frm.CustomerName = gridBatch.GetValue("DetailAccDesc").ToString();
            frm.ShowType = 1;
            frm.RowValue = gridBatch.CurrentRow;
            frm.IsEdit = true;
            frm.Show();
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }

        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            // A new entry passes no customer or row, only IsEdit false.
            FrmCustomerEntry frm = new FrmCustomerEntry();
            frm.IsEdit = false;
            frm.Show();
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }
    }
}
