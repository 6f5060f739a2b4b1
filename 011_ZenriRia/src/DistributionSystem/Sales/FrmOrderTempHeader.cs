/*
 * Lists temporary customer order headers of type 1805 in a grid, filtered by date range,
 * distribution centre, customer, visitor and order number, and opens an entry dialog to add, edit
 * or view the selected order. LoadOrder builds and runs the query, and the new, edit and view
 * actions call it again after their dialog closes so the grid shows the changes. Delete calls a
 * stored procedure and reloads only when it reports success. Load applies the user's permissions
 * to the menu items, and print sends the selected row's keys to a Crystal report.
 */
using ZenriRia.BaseForm;
using Janus.Windows.GridEX.EditControls;
using JMPUB;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Themes;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmOrderTempHeader : Form
    {
        private RadGroupBox radGroupBox1;
        private Label label1;
        private Label label2;
        private IDMCalendar startdate;
        private IDMCalendar enddate;
        private BreezeTheme breezeTheme1;
        private Label label6;
        private TextBox txtOrderID;
        private UCSelector ucVisitor;
        private UCSelector ucCustomer;
        private UCSelector ucDS;
        private Label label3;
        private Label label4;
        private Label label5;
        private RadMenuItem radMenuItem1;
        private RadMenuItem radMenuItem2;
        private RadMenuItem radMenuItem3;
        private RadMenuItem radMenuItem4;
        private RadMenuItem radMenuItem5;
        private RadMenuItem radMenuItem6;
        private RadMenuItem radMenuItem8;
        private RadMenuItem radMenuItem9;
        private Office2010BlueTheme office2010BlueTheme1;
        private RadMenu radMenu1;
        private RadMenuItem radMenuItem10;
        public AxCrystal.AxCrystalReport DocReport;
        private Janus.Windows.GridEX.GridEX gridBasket;

        /// <summary>
        /// Stays null here, so the Dispose override in the designer part skips disposing it.
        /// </summary>
        IContainer components = null;
        public FrmOrderTempHeader()
        {
            InitializeComponent();
            // The Load handler is attached in code rather than by the designer, so permission
            // checks run once the form is first shown.
            Load += FrmOrderTempHeader_Load;
        }

        private void FrmOrderTempHeader_Load(object sender, EventArgs e)
        {
            // In developer mode the permission lookup is skipped and the new, edit and delete
            // items keep their designer state. Otherwise new and edit share the IsWrite flag of
            // permission (1, 524) and delete uses IsDel. int.Parse throws if the user code is not
            // numeric.
            if (!Pub1.objConnect.DeveloperFlag)
            {
                int usercode = int.Parse(Pub1.MyUserCode);
                radMenuItem2.Enabled = MainPage.GetPermision(usercode, 1, 524).IsWrite;
                radMenuItem3.Enabled = MainPage.GetPermision(usercode, 1, 524).IsWrite;
                radMenuItem4.Enabled = MainPage.GetPermision(usercode, 1, 524).IsDel;

            }
        }

        private void radButton2_Click(object sender, EventArgs e)
        {
            LoadOrder();
        }
        /// <summary>
        /// An ID of "" or "-1" means nothing is selected; "-1" is the selectors' designer default.
        /// An ID that does not parse adds " and 1=0", which empties the grid instead of dropping
        /// the filter. For example, DS ID "12", customer "-1" and order text "abc" give " and
        /// t1.InvCode=12 and 1=0".
        /// </summary>
        private void LoadOrder()
        {
            string mywhere = "";
            long selectedId;
            if (ucDS.ID != "" && ucDS.ID != "-1")
                mywhere += long.TryParse(ucDS.ID.Trim(), out selectedId) ? " and t1.InvCode=" + selectedId : " and 1=0";
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
                mywhere += long.TryParse(ucCustomer.ID.Trim(), out selectedId) ? " and t1.DetailCode1=" + selectedId : " and 1=0";
            if (ucVisitor.ID != "" && ucVisitor.ID != "-1")
                mywhere += long.TryParse(ucVisitor.ID.Trim(), out selectedId) ? " and t1.DetailCode2=" + selectedId : " and 1=0";
            if (txtOrderID.Text.Trim() != "")
            {
                int orderNo;
                if (int.TryParse(txtOrderID.Text.Trim(), out orderNo))
                    mywhere += " and t1.RDBaseNo=" + orderNo;
                else
                    mywhere += " and 1=0";
            }

            Cursor.Current = Cursors.WaitCursor;
            // The table variable first collects the inventory codes the user may access in system
            // 1. When DeveloperFlag renders as "True", the OR admits every joined row regardless
            // of user. Headers come from inner joins, so a header with no CompFlag=0 detail lines,
            // or a missing customer or visitor account, does not appear. SumPrice is the sum of
            // Amount*Fee over those lines. StrDate is compared as text, which sorts by date for
            // padded "yyyy/mm/dd" values such as '1394/03/06'.
            gridBasket.DataSource = Utility.DataAdapter(@"
declare  @inv table(invcode int)
insert into @inv 
SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE
((Z_UserSys.UserCode =" + Pub1.MyUserCode + @")   AND (I_UserTypeInvAllow.AllowFlag = 1) and (I_UserTypeInvAllow.SysCode=1))    
 or ('True'='" + Pub1.objConnect.DeveloperFlag + @"')

SELECT t1.FinancYear,t1.RDBaseNo,StrDate,t1.BaseDate,t1.InvCode,DetailCode1,DetailCode2,v.InvName,idGRDB,
c.DetailAccDesc CustomerName,z.DetailAccDesc VisitorName,t2.SumPrice,TGCode,substring(time,1,5) TimeReg FROM dbo.GRDBHeaderTemp t1 INNER JOIN
dbo.Inventory v ON v.InvCode = t1.InvCode INNER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = t1.DetailCode1
 INNER JOIN dbo.A_DetailAccIdent z ON z.DetailAccCode = t1.DetailCode2 inner join
(SELECT TypeNo,FinancYear,RDBaseNo,SUM(Amount*Fee) SumPrice FROM GoodRDBaseTemp WHERE  CompFlag=0
GROUP BY TypeNo,FinancYear,RDBaseNo) t2 on t1.FinancYear=t2.FinancYear and t1.TypeNo=t2.TypeNo and t1.RDBaseNo=t2.RDBaseNo
WHERE t1.TypeNo=1805  and (t1.invcode in (select invcode from @inv )) and StrDate between '" + SqlLiteral(startdate.TextDate) + "' and '" + SqlLiteral(enddate.TextDate) + "' " + mywhere);
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Doubles single quotes so the value stays inside its quoted SQL literal, and turns null
        /// into an empty string; "a'b" becomes "a''b".
        /// </summary>
        private static string SqlLiteral(string value)
        {
            return (value ?? "").Replace("'", "''");
        }
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Opens the entry dialog in mode 1 with no row data, then reloads so a newly saved order
        /// shows in the grid.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            FrmOrderTempEntry frm = new FrmOrderTempEntry();
            frm.showtype = 1;
            frm.ShowDialog();
            LoadOrder();

        }

        private void radButton8_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Skips group and total rows, which hold no order. Mode 2 receives every key the entry
        /// form needs to edit the order. idGRDB, RDBaseNo and BaseDate must hold integer text, or
        /// int.Parse throws.
        /// </summary>
        private void radButton4_Click(object sender, EventArgs e)
        {
            if (gridBasket.CurrentRow == null || gridBasket.CurrentRow.RowType != Janus.Windows.GridEX.RowType.Record)
                return;
            FrmOrderTempEntry frm = new FrmOrderTempEntry();
            frm.showtype = 2;
            frm.orderid = int.Parse(gridBasket.GetValue("idGRDB").ToString());
            frm.DSID = gridBasket.GetValue("InvCode").ToString();
            frm.DSName = gridBasket.GetValue("InvName").ToString();
            frm.Customer = gridBasket.GetValue("DetailCode1").ToString();
            frm.CustomerName = gridBasket.GetValue("CustomerName").ToString();
            frm.VisitorID = gridBasket.GetValue("DetailCode2").ToString();
            frm.VisitorName = gridBasket.GetValue("VisitorName").ToString();
            frm.RDBaseNo = int.Parse(gridBasket.GetValue("RDBaseNo").ToString());
            frm.OrderDate = gridBasket.GetValue("StrDate").ToString();
            frm.BaseDate = int.Parse(gridBasket.GetValue("BaseDate").ToString());
            frm.ShowDialog();
            LoadOrder();
        }

        /// <summary>
        /// Mode 3 receives only the order id and the party codes and names, not RDBaseNo or the
        /// dates that edit mode also passes.
        /// </summary>
        private void radButton3_Click(object sender, EventArgs e)
        {
            if (gridBasket.CurrentRow == null || gridBasket.CurrentRow.RowType != Janus.Windows.GridEX.RowType.Record)
                return;
            FrmOrderTempEntry frm = new FrmOrderTempEntry();
            frm.showtype = 3;
            frm.orderid = int.Parse(gridBasket.GetValue("idGRDB").ToString());
            frm.DSID = gridBasket.GetValue("InvCode").ToString();
            frm.DSName = gridBasket.GetValue("InvName").ToString();
            frm.Customer = gridBasket.GetValue("DetailCode1").ToString();
            frm.CustomerName = gridBasket.GetValue("CustomerName").ToString();
            frm.VisitorID = gridBasket.GetValue("DetailCode2").ToString();
            frm.VisitorName = gridBasket.GetValue("VisitorName").ToString();
            frm.ShowDialog();
            LoadOrder();

        }

        /// <summary>
        /// Runs only for a record row and after a Yes answer to the confirmation.
        /// </summary>
        private void radMenuItem4_Click(object sender, EventArgs e)
        {
            if (gridBasket.CurrentRow == null || gridBasket.CurrentRow.RowType != Janus.Windows.GridEX.RowType.Record)
                return;
            DialogResult res = MessageBox.Show("آیا برای حذف درخواست انتخابی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (res == DialogResult.No)
            {
                return;
            }
            // @OK and @ErrorMessage are outputs filled by S_Del_OrderTemp. @ErrorMessage holds up
            // to 300 characters. The order is identified by its RDBaseNo and its StrDate text.
            SqlParameter[] prm = new SqlParameter[4];
            for (int i = 0; i < prm.Length; i++)
            {
                prm[i] = new SqlParameter();
            }
            prm[0].Value = 0;
            prm[0].ParameterName = "@OK";
            prm[0].SqlDbType = SqlDbType.Int;
            prm[0].Direction = ParameterDirection.Output;
            prm[1].Value = 0;
            prm[1].ParameterName = "@ErrorMessage";
            prm[1].SqlDbType = SqlDbType.NVarChar;
            prm[1].Direction = ParameterDirection.Output;
            prm[1].Size = 300;
            prm[2].Value = gridBasket.GetValue("RDBaseNo").ToString();
            prm[2].ParameterName = "@RDBaseNo";
            prm[2].SqlDbType = SqlDbType.Int;
            prm[3].Value = gridBasket.GetValue("StrDate").ToString();
            prm[3].ParameterName = "@OrderDate";
            prm[3].SqlDbType = SqlDbType.NVarChar;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_OrderTemp", prm);
            // After the call, prm[0].Value holds the procedure's output. A value of 0 shows the
            // returned message and leaves the grid as it is. Any other value reloads the grid.
            if (int.Parse(prm[0].Value.ToString()) == 0)
            {
                MessageBox.Show(prm[1].Value.ToString());
            }
            else
            {
                LoadOrder();
            }
        }

        private void radMenuItem7_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Exports the grid's current contents through the shared Utility helper.
        /// </summary>
        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridBasket, false);
        }


        /// <summary>
        /// Shows active promotions in a modal dialog. The order grid is not reloaded because
        /// nothing here changes it.
        /// </summary>
        private void radMenuItem10_Click(object sender, EventArgs e)
        {
            FrmShowActivePromotion frmActive = new FrmShowActivePromotion();
            frmActive.ShowDialog();
        }

        /// <summary>
        /// Printing needs a current record row, so an empty grid or a selected group or total row
        /// does nothing.
        /// </summary>
        private void radMenuItem8_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            { 
                if (gridBasket.CurrentRow !=null)
                {
                    if (gridBasket.CurrentRow.RowType== Janus.Windows.GridEX.RowType.Record)
                    {
                        DocReport.WindowShowPrintSetupBtn = true;
                        DocReport.ReportFileName = Pub1.RepPath + "sisrep\\235047.rpt";
                        clsConnect myconect = new clsConnect();
                        DocReport.Connect = myconect.RepCon;
                        // RDBaseNo is parsed to an int before it is concatenated, so only a number
                        // enters the query, and FinancYear is escaped as a literal. TypeNo 1805
                        // matches the type that LoadOrder lists.
                        DocReport.SQLQuery = "SELECT * FROM G_vwGRDB_BaseReptemp  WHERE  RDBaseNo=" + int.Parse(gridBasket.GetValue("RDBaseNo").ToString()) + " and FinancYear='" + SqlLiteral(gridBasket.GetValue("FinancYear").ToString()) + "' and TypeNo=1805";

                        // Setting Action to 1 makes the Crystal control run the report with the
                        // file, connection and query set above.
                        DocReport.Action = 1;
                    }
 
                }
 
            }

        }
    }
}
