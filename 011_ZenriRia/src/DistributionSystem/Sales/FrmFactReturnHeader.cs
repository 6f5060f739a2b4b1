/*
 * Lists sales-return invoices and lets the user view, delete, print or export the selected one.
 * LoadOrder builds one SQL batch from the date range and the optional filter controls, and binds
 * the resulting table to gridBasket. Every other action reads its keys (FactNo, FinancYear,
 * InvCode, FactDate and the party codes) from the grid's current record, so LoadOrder must have
 * filled the grid first. Creating a return and deleting one both call LoadOrder again so the grid
 * shows the change.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using ZenriRia.Class;
using Janus.Data.Providers;
using Janus.Data;
using Janus.Windows.GridEX;
using Telerik.WinControls.UI;
using Telerik.WinControls;
using Telerik.WinControls.Themes;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmFactReturnHeader : Form
    {
        public FrmFactReturnHeader()
        {
            InitializeComponent();
        }
       private void radButton2_Click(object sender, EventArgs e)
        {
            LoadOrder();
        }
       /// <summary>
       /// Builds a SQL suffix of " and ..." clauses in strwer and appends it after the fixed WHERE
       /// of the batch, so every optional filter narrows the base date-range query.
       /// </summary>
       void LoadOrder()
       {           
           string strwer = "";
           int number;
           // Each selector defaults its ID to "-1" in the designer, which here means nothing was
           // picked and no filter is added.
           if (ucDS.ID != "-1")
               strwer += " and f.InvCode=" + ucDS.ID;
           if (ucCustomer.ID != "-1")
               strwer += " and f.DetailCode1=" + ucCustomer.ID;
           if (ucVisitor.ID != "-1")
               strwer += " and f.DetailCode2=" + ucVisitor.ID;
           // Text that is not a whole number still adds a filter, but on -1. For example, ucDS.ID
           // "5" with order text "abc" gives " and f.InvCode=5 and f.FactNo=-1".
           if (this.txtOrderID.Text.Trim() != "")
               strwer += " and f.FactNo=" + (int.TryParse(txtOrderID.Text.Trim(), out number) ? number : -1);
           if (this.txtRDBaseNo.Text.Trim()!="")
               strwer+=" and tt.baseno="+(int.TryParse(txtRDBaseNo.Text.Trim(), out number) ? number : -1);

           // The batch has three steps. It fills @inv with the inventories the current user may
           // use; when DeveloperFlag is true, its ToString gives "True", so the OR admits every
           // inventory. It fills @rd with one row per factno, factyear and baseno from type
           // 1810/1811 rows in the date range; each max(case ...) takes that type's value and 0
           // when the type is absent. The final select joins type-13 invoices to @rd on invoice
           // number and year. dbo.Dton turns both TextDate values into the ints used in the date
           // comparisons.
           this.gridBasket.DataSource =
Utility.DataAdapter(@"
declare  @inv table(invcode int);DECLARE @FDate INT = dbo.Dton('" + startdate.TextDate + @"'), @TDate INT = dbo.Dton('" + enddate.TextDate + @"')
insert into @inv 
SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE ((Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + @")  AND (I_UserTypeInvAllow.AllowFlag = 1)) or (('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + @"')) 


 declare  @rd table(RdNo1810 int,RdNo1811 int,idRD1810 int,idRD1811 int,factno int,factyear char(5),baseno int,BaseFactNo int,StrBaseFactDate varchar(12))
 insert into @rd select distinct 
max(case when v.typeno=1810 then v.rdno else 0 end) RdNo1810,
 max(case when v.typeno=1811 then v.rdno else 0 end) RdNo1811, 
 max(case when v.typeno=1810 then v.idrd else 0 end) idRD1810,
 max(case when v.typeno=1811 then v.idrd else 0 end) idRD1811,
v.factno,cast( v.factyear as char(5)), v.baseno,max(F.FactNo), max(F.StrDate) from GoodRecDlvV v LEFT OUTER JOIN GoodRecDlvH GVH ON GVH.BaseNo = v.BaseNo AND GVH.BaseYear = v.BaseYear AND GVH.BaseTypeNo = v.BaseTypeNo AND  GVH.InvCode = v.InvCode AND GVH.TypeNo=1803  LEFT OUTER JOIN Fact F ON GVH.RDNo = F.BaseNo AND GVH.TypeNo = F.BaseTypeNo AND GVH.FinancYear = F.BaseYear AND GVH.InvCode = F.InvCode AND F.TypeNo = 12   where  
 v.typeno in (1810,1811) and v.facttype=13 and v.RDDate between  @FDate and @TDate group by v.factno,v.factyear, v.baseno


select distinct f.FactNo,f.StrDate,f.FactDate,f.InvCode,v.InvName,f.DetailCode1,f.DetailDesc1,f.DetailCode2,f.DetailDesc2
,f.AddTotal Tax,f.RedTotal Dis,f.FactPrice Total,f.TempDocNo,f.FinancYear,f.TGCode,g.TGname
,tt.RdNo1810,tt.RdNo1811,tt.idRD1810,tt.idRD1811,tt.baseno RDBaseNo,tt.BaseFactNo,tt.StrBaseFactDate
 from FactV f inner join Inventory v on f.InvCode=v.InvCode
 left outer join (select t1.TGCode,t1.TGname from TypeGroups t1 inner join TypeGroupsAccess t2 on  T1.TGCode = T2.TGCode 
where t2.TypeNo=1810 and t2.TypeMode = 2) g on g.TGCode=f.TGCode
inner join 
@rd tt on tt.factno=f.factno and tt.factyear=f.FinancYear
where f.TypeNo=13  and (f.invcode in (select invcode from @inv )) and 
f.FactDate between  @FDate and @TDate" + (strwer??""));

       }

        /// <summary>
        /// Handles the last menu item and closes the form.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void radButton1_Click(object sender, EventArgs e)
        {
        }

        private void radButton8_Click(object sender, EventArgs e)
        {

        }

        private void radButton4_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Opens the detail dialog for the selected return. The three checks make sure a data
        /// record is selected and not a group or total row; the grid has TotalRow enabled.
        /// Int32.Parse expects FactNo to be numeric, which the query's column gives.
        /// </summary>
        private void radButton3_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        FrmShowFactReturnDetail frm = new FrmShowFactReturnDetail();
                        frm.orderid = Int32.Parse(gridBasket.GetValue("FactNo").ToString());
                        frm.FinanceYear = gridBasket.GetValue("FinancYear").ToString();
                        frm.DSID = gridBasket.GetValue("InvCode").ToString();
                        frm.DSName = gridBasket.GetValue("InvName").ToString();
                        frm.Customer = gridBasket.GetValue("DetailCode1").ToString();
                        frm.CustomerName = gridBasket.GetValue("DetailDesc1").ToString();
                        frm.VisitorID = gridBasket.GetValue("DetailCode2").ToString();
                        frm.VisitorName = gridBasket.GetValue("DetailDesc2").ToString();
                        frm.ShowDialog();
                    }

                }
            }
        }

        private void radMenuItem4_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Prints the selected return through the Crystal ActiveX control. FactDate is passed as
        /// both the start and the end of the range, so the function is limited to that one day. The
        /// last argument is a quoted string "0," plus FactNo.
        /// </summary>
        private void radMenuItem8_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        DocReport.WindowShowPrintSetupBtn = true;
                        DocReport.ReportFileName = JMPUB.Pub1.RepPath + @"Form\sale\mainRetsalefact.rpt";
                        JMPUB.clsConnect objConnect = new JMPUB.clsConnect();
                        DocReport.Connect = objConnect.RepCon;
                        DocReport.SQLQuery = "SELECT * FROM   FactfnChapInv_new2 (13, " + gridBasket.GetValue("FactDate").ToString() + "," + gridBasket.GetValue("FactDate").ToString() + ", " + gridBasket.GetValue("InvCode").ToString() + ",'0," + gridBasket.GetValue("FactNo").ToString() + "') FactVuchapinv order by FactNo,GoodCode";
                        // Setting Action to 1 runs the report with the file, connection and query
                        // set above, so it must stay the last step.
                        DocReport.Action = 1;
                    }

                }
            }
        }

        private void radMenuItem7_Click(object sender, EventArgs e)
        {

        }

        private void radMenuItem3_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// The entry dialog is modal, so LoadOrder runs only after it closes and then shows any
        /// return it saved.
        /// </summary>
        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            FrmFactReturnEntry frm = new FrmFactReturnEntry();
            frm.ShowDialog();
            LoadOrder();
        }

        /// <summary>
        /// Deletes the selected return through the Fact_DeleteNew stored procedure after the user
        /// confirms. The question's default button is Yes.
        /// </summary>
        private void radMenuItem4_Click_1(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        DialogResult dr = MessageBox.Show("آیا برای حذف برگشتی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (dr == DialogResult.No)
                            return;

                        // Two output parameters carry the result: @OK (0 means failure) and
                        // @ErrorMessage. The NVarChar output needs an explicit Size, here 300, to
                        // hold the returned text.
                        SqlParameter[] parameters = new SqlParameter[5];
                        for (int i = 0; i < parameters.Length; i++)
                            parameters[i] = new SqlParameter();

                        parameters[0].Value = 0;
                        parameters[0].ParameterName = "@OK";
                        parameters[0].SqlDbType = System.Data.SqlDbType.Int;
                        parameters[0].Direction = ParameterDirection.Output;

                        parameters[1].Value = 0;
                        parameters[1].ParameterName = "@ErrorMessage";
                        parameters[1].SqlDbType = System.Data.SqlDbType.NVarChar;
                        parameters[1].Direction = ParameterDirection.Output;
                        parameters[1].Size = 300;

                        // TypeNo 13 matches the invoice type that LoadOrder selects, so the same
                        // kind of record is deleted.
                        parameters[2].Value = 13;
                        parameters[2].ParameterName = "@TypeNo";
                        parameters[2].SqlDbType = System.Data.SqlDbType.Int;

                        parameters[3].Value = gridBasket.GetValue("FinancYear").ToString();
                        parameters[3].ParameterName = "@FinancYear";
                        parameters[3].SqlDbType = System.Data.SqlDbType.NVarChar;

                        parameters[4].Value = gridBasket.GetValue("FactNo").ToString();
                        parameters[4].ParameterName = "@FactNo";
                        parameters[4].SqlDbType = System.Data.SqlDbType.Int;
                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "Fact_DeleteNew", parameters);
                        // Output values are read only after ExecuteNonQuery returns. On failure
                        // the procedure's message is shown and the grid is not reloaded.
                        if (Int32.Parse(parameters[0].Value.ToString()) == 0)
                        {
                            MessageBox.Show(parameters[1].Value.ToString()); return;
                        }
                        LoadOrder();
                    }
                }
            }
        }

        /// <summary>
        /// The user code is passed as the first argument to GetPermision. For non-developer users,
        /// delete is enabled only when permission 522 grants IsDel. Developers keep the designer
        /// default, which leaves it enabled.
        /// </summary>
        private void FrmFactReturnHeader_Load(object sender, EventArgs e)
        {
            int Page;
            Page = Convert.ToInt32(JMPUB.Pub1.MyUserCode);

            if (!JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                radMenuItem4.Enabled = MainPage.GetPermision(Page, 1, 522).IsDel == true ? true : false;
            }

        }

        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            // Exports the grid's current contents, so the active filters and rows decide what goes
            // to Excel.
            Utility.showExcel(gridBasket, false);
        }

        /// <summary>
        /// Builds the laser print for the selected return. It reads rows from FactfnChapInv_new6
        /// for the single FactDate, inventory and invoice number, then passes them with mode 2 and
        /// the company name to the Invoice constructor.
        /// </summary>
        private void radMenuItem3_Click_1(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        JMPUB.clsConnect ssx = new JMPUB.clsConnect();
                        DataTable irr = Utility.DataAdapter(@"SELECT * FROM   dbo.FactfnChapInv_new6(13, " + gridBasket.GetValue("FactDate").ToString() + ", " + gridBasket.GetValue("FactDate").ToString() +
                        ", " + gridBasket.GetValue("InvCode").ToString() + ", " + gridBasket.GetValue("FactNo").ToString() + " ) FactVuChapone    ORDER BY  FactVuChapone.FactNo ASC");

                        string strselect = "SELECT TOP 1 CompanyName  FROM Z_Config";
                        // Reads CompanyName from the first Z_Config row. Rows[0] throws when
                        // Z_Config has no rows.
                        DataTable dtt = Utility.DataAdapter(strselect);
                        string CompanyNamee = dtt.Rows[0]["CompanyName"].ToString();

                        SalesInvoiceA4.Invoice frm = new SalesInvoiceA4.Invoice(irr, 2, CompanyNamee);
                    }
                }
            }
        }
    }
}
