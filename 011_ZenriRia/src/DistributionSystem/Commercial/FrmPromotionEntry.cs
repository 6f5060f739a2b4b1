/*
 * Edits one sales promotion: a header with supplier, name and start and end dates, a list of
 * conditions split into levels, and for the selected condition its basket goods and its prizes,
 * plus a tab of permission groups and their members. Callers set PromotionID, ShowType, the dates,
 * the supplier and the name before the form loads; the Load handler uses those values to enable
 * the editing controls and fill the grids. Moving to a condition row reloads the basket and prize
 * grids for that condition and level. Inserts and deletes go through stored procedures whose @OK
 * output is nonzero on success, after which the affected grid is requeried. Condition, basket and
 * prize deletes first look in S_SalesPromotion and refuse when sales invoices already reference
 * the item.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using ZenriRia.BaseForm;
using ZenriRia.UC;
using JMPUB;

namespace ZenriRia.DistributionSystem.Commercial
{
    public partial class FrmPromotionEntry : Form
    {
        /// <summary>
        /// Hold the caller's dates until Load copies them into the calendars; Load copies them only
        /// when both have been set.
        /// </summary>
        private String _startdate;
        private String _enddate;

        /// <summary>
        /// Loading is done in the Load event rather than here because the caller sets PromotionID,
        /// ShowType and the other properties after construction and before the form is shown.
        /// </summary>
        public FrmPromotionEntry()
        {
            InitializeComponent();
            this.Load += new EventHandler(FrmPromotionEntry_Load);
        }

        /// <summary>
        /// Write-only; the value is only stored here and reaches the end-date calendar in
        /// FrmPromotionEntry_Load.
        /// </summary>
        public String EndDate
        {
            set { _enddate = value; }
        }

        /// <summary>
        /// Key used by every query and procedure call in this form. Zero makes Load skip the
        /// invoice lookup, and the confirm button with ShowType 3 overwrites it with the newly
        /// allocated header ID.
        /// </summary>
        public Int32 PromotionID { get; set; }

        /// <summary>
        /// Writes straight into the name box, so the name can be set before or after Load.
        /// </summary>
        public String PromotionName
        {
            set { this.txtName.Text = value; }
        }

        public byte PromotionStatus { get; set; }

        /// <summary>
        /// Band colour given to the last styled condition row; gridCondition_LoadingRow reads and
        /// updates it to alternate colours between conditions, and it keeps its value from one grid
        /// load to the next.
        /// </summary>
        private Color SelectedColor { get; set; }

        /// <summary>
        /// The value 3 makes the confirm button insert a new header instead of updating the current
        /// one, and makes DelGridBasketGood refuse basket deletes.
        /// </summary>
        public Int32 ShowType { get; set; }

        /// <summary>
        /// Write-only; stored until Load copies it into the start-date calendar.
        /// </summary>
        public String StartDate
        {
            set { _startdate = value; }
        }

        /// <summary>
        /// Sets the selector's ID directly; the buttons treat the ID "-1" as meaning that no
        /// supplier has been chosen.
        /// </summary>
        public String SupplierID
        {
            set { UCSupplier.ID = value; }
        }

        public String SupplierName
        {
            set { UCSupplier.Value = value; }
        }

        /// <summary>
        /// Filters the condition grid to the conditions of this promotion whose basket holds the
        /// typed good code; input that is empty or only spaces shows a message and changes nothing.
        /// </summary>
        private void btnProdSearch_Click(object sender, EventArgs e)
        {
            if (this.txtProdSearch.Text.Trim() != "")
            {
                // The basket and prize grids belong to the previously selected condition, so they
                // are emptied before the condition list is replaced.
                gridBasket.DataSource = null;
                gridPrize.DataSource = null;
                // Single quotes in the typed code are doubled so that the code stays inside the
                // SQL string literal. A NULL ConStatus is returned as 0, and CalculateDesc gets
                // the ConStatusLog text in parentheses only when a log exists.
                gridCondition.DataSource = Utility.DataAdapter(@"SELECT   PromotionID, ConditionID, LevelID, ConditionType,
(case ConditionType when 1 then N'تعدادی' when 2 then N'ریالی' else '' end)ConditionTypeDesc,Amount, CalculateID,RatioID,
(case RatioID when 1 then N'هر' when 2 then N'ثابت به بالا' else '' end)RatioIDDesc,isnull(ConStatus,0)ConStatus,
case when isnull(ConStatusLog,'')=''
then (case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end) else
(case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end)+' ('+ConStatusLog+') ' end CalculateDesc
FROM            S_PromotionConditions 
WHERE        (PromotionID = " + PromotionID + @") and ConditionID in (select distinct c.conditionid from S_PromotionConditions c inner join S_PromotionConditionBasket b
on b.ConditionID=c.ConditionID where c.promotionid= " + PromotionID + @" and b.goodcode='" + txtProdSearch.Text.Trim().Replace("'", "''") + @"' )");
            }
            else
            {
                MessageBox.Show("کد کالا را وارد نمایید");
            }
        }

        /// <summary>
        /// After a confirmation, marks every checked condition row as inactive by setting constatus
        /// to 1 and writing a log of the user name, the time and the date. Editing requires the
        /// developer flag or write access from GetPermision(UserID, 2, 525).
        /// </summary>
        private void btnStepDisable_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("آیا برای غیر فعال کردن شرط انتخابی مطمئن هستید؟", "سوال",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.Yes)
            {
                // int.Parse throws a FormatException when the user code is not numeric, and in
                // that case nothing is updated.
                int UserID = int.Parse(Pub1.MyUserCode);
                if ((Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(UserID, 2, 525).IsWrite))
                {
                    if (gridCondition.RowCount > 0)
                    {

                        // Walks every grid row by index; only record rows whose check box is
                        // ticked (the grid uses check-box multiple selection) produce an update.
                        for (int i = 0; i < gridCondition.RowCount; i++)
                        {
                            if (gridCondition.GetRow(i) != null)
                            {
                                if (gridCondition.GetRow(i).RowType == Janus.Windows.GridEX.RowType.Record)
                                {
                                    if (gridCondition.GetRow(i).CheckState == Janus.Windows.GridEX.RowCheckState.Checked)
                                    {
                                            // The update is keyed on both conditionid and levelid,
                                            // so each checked row disables exactly one level of
                                            // its condition.
                                            if (!Utility.ExecutCommand(
                    @"
 declare @time char(5)=(select convert(char(5),cast (GETDATE() as time)))
 DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
  update S_PromotionConditions set constatus=1,ConStatusLog=N'" + Pub1.MyUserName.Trim().Replace("'", "''") + @"'+ ' : '+ @time +' : '+ @CurDate
                            where conditionid=" + gridCondition.GetRow(i).Cells["ConditionID"].Value.ToString() + " and levelid=" + gridCondition.GetRow(i).Cells["LevelID"].Value.ToString()))
                                            {
                                                // On the first failed update the loop stops here;
                                                // rows updated before it keep their new status, and
                                                // the grid is reloaded so that they show it.
                                                LoadCondition();
                                                MessageBox.Show("خطا در ابطال شرط");
                                                return;
                                            }
                                        
                                    }
                                }
                            }
                        }
                    // Requerying makes the changed ConStatus values visible, because LoadingRow
                    // paints rows with a nonzero ConStatus in bold red on white.
                    LoadCondition(); 
                }else { return; }
            }
            }
        }

        /// <summary>
        /// Opens the condition editor to add another level to the current condition, copying the
        /// ratio, calculation and condition type from the selected row. A null ConditionID is
        /// treated as an empty list, and a level whose prize grid is empty is refused.
        /// </summary>
        private void btnStepNew_Click(object sender, EventArgs e)
        {
            // The write check here uses permission 527, not the 525 used by btnStepDisable_Click.
            if (Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(Convert.ToInt32(Pub1.MyUserCode), 2, 527).IsWrite)
            {
                if (gridCondition.GetValue("ConditionID") == null)
                {
                    MessageBox.Show("لیست خالی است حداقل یک ردیف ثبت گردد");
                }
                else
                    if (gridPrize.GetValue("GoodCode") != null && gridPrize.RowCount != 0)
                    {
                        FrmPromotionConditionEntry f = new FrmPromotionConditionEntry();
                        f.SupplierID = UCSupplier.ID;
                        f.PromotionID = PromotionID;
                        f.RatioID = int.Parse(gridCondition.GetValue("RatioID").ToString());
                        f.ConditionID = int.Parse(gridCondition.GetValue("ConditionID").ToString());
                        f.CalculateID = int.Parse(gridCondition.GetValue("CalculateID").ToString());
                        f.ConditionTypeID = int.Parse(gridCondition.GetValue("ConditionType").ToString());
                        // The new level number is the highest existing level of this promotion and
                        // condition plus one: levels 1 and 2 give 3, and a condition with no rows
                        // gives 1 through isnull(max, 0).
                        f.LevelID = int.Parse(Utility.ReturnStrFromSql("select isnull(max(levelid),0)+1 from S_PromotionConditions where PromotionID=" + PromotionID + " And  conditionid=" + gridCondition.GetValue("ConditionID").ToString() + ""));

                        // IsNewLevel is 1 here, 2 in btnStepSelective_Click and 0 in
                        // uiButton3_Click; this value is the only thing that differs between the
                        // three calls.
                        f.IsNewLevel = 1;
                        // The dialog is modal, so the condition list is reloaded only after it
                        // closes, whatever the user did inside it.
                        f.ShowDialog();
                        LoadCondition();

                    }
                    else
                    {
                        MessageBox.Show("جوایز این پله خالی است قبل از عملیات بعدی پله کنونی اصلاح گردد");
                    }
            }
            else
                MessageBox.Show("دسترسی و امکان اصلاح نداری");
        }

        /// <summary>
        /// Same flow as btnStepNew_Click, with the same prize check and the same max-plus-one level
        /// number, except that the editor receives IsNewLevel 2.
        /// </summary>
        private void btnStepSelective_Click(object sender, EventArgs e)
        {
            if (Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(Convert.ToInt32(Pub1.MyUserCode), 2, 527).IsWrite)
            {
                if (gridCondition.GetValue("ConditionID") == null)
                {
                    MessageBox.Show("لیست خالی است حداقل یک ردیف ثبت گردد");
                }
                else
                    if (gridPrize.GetValue("GoodCode") != null && gridPrize.RowCount != 0)
                    {
                        FrmPromotionConditionEntry f = new FrmPromotionConditionEntry();
                        f.SupplierID = UCSupplier.ID;
                        f.PromotionID = PromotionID;
                        f.RatioID = int.Parse(gridCondition.GetValue("RatioID").ToString());
                        f.ConditionID = int.Parse(gridCondition.GetValue("ConditionID").ToString());
                        f.CalculateID = int.Parse(gridCondition.GetValue("CalculateID").ToString());
                        f.ConditionTypeID = int.Parse(gridCondition.GetValue("ConditionType").ToString());
                        f.LevelID = int.Parse(Utility.ReturnStrFromSql("select isnull(max(levelid),0)+1 from S_PromotionConditions where PromotionID=" + PromotionID + " And  conditionid=" + gridCondition.GetValue("ConditionID").ToString() + ""));

                        f.IsNewLevel = 2;
                        f.ShowDialog();
                        LoadCondition();

                    }
                    else
                    {
                        MessageBox.Show("جوایز این پله خالی است قبل از عملیات بعدی پله کنونی اصلاح گردد");
                    }
            }
            else
                MessageBox.Show("دسترسی و امکان اصلاح نداری");
        }

        private void cmbPGroup_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Deletes one basket good through S_Del_Promotion and returns true only when the procedure
        /// reports success. An SType of 3 returns false immediately with no prompt, and the callers
        /// then show their failure message.
        /// </summary>
        private Boolean DelGridBasketGood(int SType, int RegID, int ConditionID)
        {
            Boolean OK = false;
            if (SType != 3)
            {
                // The ConditionID used in this check comes from the condition grid's current row,
                // not from the ConditionID argument. The COALESCE pattern joins one label per
                // matching sales row, built from a letter chosen by FactType (12, 13 or any
                // other), FinancYear and FactNo, into a comma-separated list.
                DataTable dtIsFinal = Utility.DataAdapter(@"DECLARE @combinedString VARCHAR(MAX)
                                    SELECT @combinedString = COALESCE(@combinedString + ', ', '') + (CAST(CASE WHEN FactType =12 THEN 'ف' WHEN FactType =13 THEN 'م' ELSE 'س' END   AS VARCHAR(6)) +'/' +  CAST(FinancYear AS VARCHAR(5)) + '/' +  CAST(FactNo AS VARCHAR(10))) 
                                    FROM dbo.S_SalesPromotion 
                                     WHERE   ConditionID = "+ int.Parse(gridCondition.GetValue("ConditionID").ToString()) + @" And    GoodCode = '" + gridBasket.GetValue("GoodCode").ToString().Replace("'", "''") + @"' SELECT @combinedString as FactsNo ");
                // The batch always returns one row; with no matching sales rows the variable stays
                // NULL, so the DBNull test, not the row count, decides whether the delete may go
                // ahead.
                if (dtIsFinal.Rows.Count > 0 && dtIsFinal.Rows[0]["FactsNo"] != DBNull.Value)
                {
                    MessageBox.Show(" این جایزه اعطایی در فاکتورهای " + dtIsFinal.Rows[0]["FactsNo"] +
                                    " استفاده شده است حذف یااصلاح امکان پذیر نیست ");
                    OK = false;
                }
                else
                    if (MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.No)
                {
                    OK = false;
                }
                else
                    {
                    // S_Del_Promotion always receives the same ten parameters. The four deletes in
                    // this form differ only in @TypeID and in which key slots they fill; here only
                    // @RegID is set, together with @TypeID 3.
                    SqlParameter[] spar = new SqlParameter[10];
                    for (int i = 0; i < spar.Length; i++)
                    {
                        spar[i] = new SqlParameter();
                    }

                    spar[0].Value = 0;
                    spar[0].ParameterName = "@PromotionID";
                    spar[0].SqlDbType = SqlDbType.Int;

                    spar[1].Value = 0;
                    spar[1].ParameterName = "@ConditionID";
                    spar[1].SqlDbType = SqlDbType.Int;

                    spar[2].Value = 0;
                    spar[2].ParameterName = "@PrizeID";
                    spar[2].SqlDbType = SqlDbType.Int;

                    spar[3].Value = 0;
                    spar[3].ParameterName = "@OK";
                    spar[3].SqlDbType = SqlDbType.Int;
                    // @OK is an output parameter, read after the call; a nonzero value is treated
                    // as success.
                    spar[3].Direction = ParameterDirection.Output;

                    spar[4].Value = RegID;
                    spar[4].ParameterName = "@RegID";
                    spar[4].SqlDbType = SqlDbType.Int;

                    spar[5].Value = 0;
                    spar[5].ParameterName = "@PGroupID";
                    spar[5].SqlDbType = SqlDbType.Int;

                    spar[6].Value = 0;
                    spar[6].ParameterName = "@PCode";
                    spar[6].SqlDbType = SqlDbType.Int;

                    spar[7].Value = 3;
                    spar[7].ParameterName = "@TypeID";
                    spar[7].SqlDbType = SqlDbType.Int;

                    spar[8].Value = 0;
                    spar[8].ParameterName = "@ErrorMessage";
                    spar[8].SqlDbType = SqlDbType.NVarChar;
                    spar[8].Direction = ParameterDirection.Output;
                    // A variable-length output parameter needs a Size, and ADO.NET rejects an
                    // NVarChar output whose size is 0; the procedure's error text, up to 300
                    // characters, comes back in this slot.
                    spar[8].Size = 300;

                    spar[9].Value = 0;
                    spar[9].ParameterName = "@LevelID";
                    spar[9].SqlDbType = SqlDbType.Int;


                    // The outputs are read back from the same array once the call returns, so the
                    // array must not be rebuilt between the call and the checks below.
                    Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", spar);
                    if (int.Parse(spar[3].Value.ToString()) != 0)
                    {
                        // The basket is reloaded for the condition passed in, so the deleted good
                        // disappears from the grid before the caller's success message is shown.
                        LoadBasket(ConditionID.ToString());
                        OK = true;
                    }
                    else
                    {
                        MessageBox.Show(spar[8].Value.ToString());
                        OK = false;
                    }
            }
            }
            else OK = false;
            return OK;
        }

        /// <summary>
        /// Decides whether editing is allowed, copies the caller's dates into the calendars, then
        /// fills the condition and permission grids and the group combo.
        /// </summary>
        private void FrmPromotionEntry_Load(object sender, EventArgs e)
        {
            bool isNew = false;
            DataTable dtIsFinal;
            // A PromotionID of 0 means the header is not saved yet, so the invoice lookup is
            // skipped.
            if (this.PromotionID != 0)
            {
                int UserID = int.Parse(Pub1.MyUserCode);
                int IDa = this.PromotionID;
                // Same comma-joined invoice query as the delete checks, scoped here to the whole
                // promotion.
                dtIsFinal = Utility.DataAdapter(@"DECLARE @combinedString VARCHAR(MAX)
                                    SELECT @combinedString = COALESCE(@combinedString + ', ', '') + (CAST(CASE WHEN FactType =12 THEN 'ف' WHEN FactType =13 THEN 'م' ELSE 'س' END   AS VARCHAR(6)) +'/' +  CAST(FinancYear AS VARCHAR(5)) + '/' +  CAST(FactNo AS VARCHAR(10))) 
                                    FROM dbo.S_SalesPromotion
                                     WHERE PromotionID =" + IDa + @" SELECT @combinedString as FactsNo ");
                isNew = (dtIsFinal.Rows.Count <= 0 || dtIsFinal.Rows[0]["FactsNo"] == DBNull.Value) ? true : true;
            }
            else
            {
                isNew = true;
            }

            // Without the developer flag or write permission 527 the add and delete buttons and
            // the group combo are disabled, and both context menus are disabled with the step
            // items hidden. Handlers such as uiButton3_Click depend on this because they do not
            // check permission themselves.
            if ((Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(Convert.ToInt32(Pub1.MyUserCode), 2, 527).IsWrite) && isNew)
            {
                this.btnNew.Enabled = true;
                this.radButton1.Enabled = true;
                this.btnDelete.Enabled =  true;
                this.uiButton5.Enabled = true;
                this.cmbPGroup.Enabled = true;
                this.UCSupplier.Enabled = true;
                this.btnStepNew.Visible = true;
                this.btnStepSelective.Visible = true;
                this.btnStepDisable.Visible = true;
                this.contextMenuStrip1.Enabled = true;
                this.contextMenuStrip2.Enabled = true;
                
            }
            else
            {
                this.btnNew.Enabled = false;
                this.radButton1.Enabled = false;
                this.btnDelete.Enabled = false;
                this.uiButton5.Enabled = false;
                this.cmbPGroup.Enabled = false;
                this.btnStepNew.Visible = false;
                this.btnStepSelective.Visible = false;
                this.btnStepDisable.Visible = false;
                this.contextMenuStrip1.Enabled = false;
                this.contextMenuStrip2.Enabled = false;
                
            }


                // When only one of the two dates has been set, neither calendar is changed and
                // both keep the values set in the designer.
                if (this._startdate != null && this._enddate != null)
                {
                    startdate.TextDate = this._startdate;
                    enddate.TextDate = this._enddate;
                }
                // LoadCondition empties the basket and prize grids, which stay empty until a
                // condition row becomes current.
                LoadCondition();
                LoadPermision();
                // Only groups with PClassID 1 are listed. uiButton5_Click_1 maps PGroupID "1" to
                // the distribution selector and "2" to the customer selector.
                DataTable dtPG = Utility.DataAdapter(@"SELECT PGroupID, PGroupName
FROM            S_PromotionPermisionPGroup where PClassID=1");
                cmbPGroup.DataSource = dtPG;
                // With ValueMember set to PGroupID, SelectedValue returns the group ID that is
                // sent as @PGroupID to S_Ins_PromotionPermision.
                cmbPGroup.ValueMember = "PGroupID";
                cmbPGroup.DisplayMember = "PGroupName";
            

        }

        /// <summary>
        /// Same query as LoadBasket but without the literal Deleted column; used to rebind the grid
        /// after goods are inserted. Only goods with CatCode 11 are returned.
        /// </summary>
        private DataTable GetBasket(int ConditionID)
        {
            DataTable dt =
                Utility.DataAdapter(
                    "SELECT       b.ConditionID, b.RegID, b.GoodCode, b.Amount, p.GoodName, p.CatCode" +
                    "\r\n" + "FROM            S_PromotionConditionBasket AS b INNER JOIN" + "\r\n" +
                    "                         Good AS p ON b.GoodCode = p.GoodCode" + "\r\n" +
                    "WHERE        (p.CatCode = 11) AND (b.ConditionID = " + ConditionID + ")");
            return dt;
        }

        /// <summary>
        /// The Deleted column is a literal text column added by the query and shown as a link;
        /// clicks on any other link column are ignored.
        /// </summary>
        private void gridBasket_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            if (e.Column != null)
            {
                if (e.Column.DataMember == "Deleted")
                {
                    // The direct int casts unbox the cell values, so the RegID and ConditionID
                    // columns must arrive as Int32 or the cast throws.
                    if (DelGridBasketGood(ShowType, (int)gridBasket.GetValue("RegID"),(int)gridCondition.GetValue("ConditionID")))
                    {
                        MessageBox.Show("حذف انجام شد");
                    }
                    else
                    {
                        MessageBox.Show("خطا در حذف کالای مشروط");
                    }
                }
            }
        }

        /// <summary>
        /// Cancels every record the grid tries to add, so rows can only be created through the
        /// editor dialogs.
        /// </summary>
        private void gridCondition_AddingRecord(object sender, CancelEventArgs e)
        {
            e.Cancel = true;
        }

        /// <summary>
        /// Reloads the child grids whenever the current condition row changes; the checks skip
        /// empty grids and rows that are not records, such as group or total rows.
        /// </summary>
        private void gridCondition_CurrentCellChanged(object sender, EventArgs e)
        {
            if (gridCondition.RowCount > 0)
                if (gridCondition.CurrentRow != null)
                    if (gridCondition.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record)
                    {
                        // Both loads use the current row's ConditionID, and LoadPrize also reads
                        // its LevelID, so the prizes always match the level under the cursor.
                        LoadBasket(gridCondition.GetValue("ConditionID").ToString());
                        LoadPrize(gridCondition.GetValue("ConditionID").ToString());
                    }
        }

        /// <summary>
        /// Paints condition rows in alternating bands: rows of the same active condition share a
        /// colour, each new condition switches between C1 and C2, and disabled rows are bold red on
        /// white. For rows A1, A2, B1, all active, with SelectedColor empty: A1 gets C1, A2 copies
        /// C1, and B1 gets C2.
        /// </summary>
        private void gridCondition_LoadingRow(object sender, Janus.Windows.GridEX.RowLoadEventArgs e)
        {
            Color C1 = Color.FromArgb(208, 242, 237);
            Color C2 = Color.FromArgb(150, 222, 177);
            // A row that already has a RowStyle is left alone, so each row is styled once even
            // when it loads again.
            if (e.Row.RowStyle == null && e.Row.Cells["ConStatus"].Value != null)
            {
                if (e.Row.RowType == Janus.Windows.GridEX.RowType.Record)
                {
                    Janus.Windows.GridEX.GridEXFormatStyle F = new Janus.Windows.GridEX.GridEXFormatStyle();
                    if (e.Row.Cells["ConStatus"].Value.ToString().Trim().Trim() != "0")
                    {
                        F.ForeColor = Color.Red;
                        F.BackColor = Color.White;
                        F.FontBold = Janus.Windows.GridEX.TriState.True;
                        e.Row.RowStyle = F;
                    }
                    else if (e.Row.RowIndex == 0)
                    {
                        // The first row only flips away from the remembered colour; if the
                        // previous load ended on C1, the first row starts on C2.
                        if (SelectedColor != C1)
                        {
                            F.BackColor = C1;
                        }
                        else
                        {
                            F.BackColor = C2;
                        }
                        e.Row.RowStyle = F;
                        SelectedColor = F.BackColor;
                    }
                    else if (e.Row.Cells["ConditionID"].Value.ToString() != gridCondition.GetRow(e.Row.RowIndex - 1).Cells["ConditionID"].Value.ToString() || gridCondition.GetRow(e.Row.RowIndex - 1).Cells["ConStatus"].Value.ToString() != "0")
                    {
                        // A new band also starts after a disabled row, so the row following a red
                        // row never copies that row's white background.
                        if (SelectedColor != C1)
                        {
                            F.BackColor = C1;
                        }
                        else
                        {
                            F.BackColor = C2;
                        }
                        e.Row.RowStyle = F;
                        SelectedColor = F.BackColor;
                    }
                    else
                    {
                        // Continues the previous row's band; this requires the previous row to
                        // have a RowStyle already, which the branches above always set for active
                        // rows.
                        F.BackColor = gridCondition.GetRow(e.Row.RowIndex - 1).RowStyle.BackColor;
                        e.Row.RowStyle = F;
                        SelectedColor = F.BackColor;
                    }
                }
            }
        }
       
       private void gridPermision_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            int UserID = Convert.ToInt32(Pub1.MyUserCode);
            if (!(Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(UserID, 2, 527).IsWrite))
            {
                MessageBox.Show("دسترسی و امکان اصلاح نداری");
                return;
            }
            if (e.Column != null)
            {
                if (e.Column.DataMember == "Deleted")
                {
                    if (MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.Yes)
                    {
                        SqlParameter[] spar = new SqlParameter[10];
                        for (int i = 0; i < spar.Length; i++)
                        {
                            spar[i] = new SqlParameter();
                        }

                        spar[0].Value = this.PromotionID;
                        spar[0].ParameterName = "@PromotionID";
                        spar[0].SqlDbType = SqlDbType.Int;

                        spar[1].Value = 0;
                        spar[1].ParameterName = "@ConditionID";
                        spar[1].SqlDbType = SqlDbType.Int;

                        spar[2].Value = 0;
                        spar[2].ParameterName = "@PrizeID";
                        spar[2].SqlDbType = SqlDbType.Int;

                        spar[3].Value = 0;
                        spar[3].ParameterName = "@OK";
                        spar[3].SqlDbType = SqlDbType.Int;
                        spar[3].Direction = ParameterDirection.Output;

                        spar[4].Value = 0;
                        spar[4].ParameterName = "@RegID";
                        spar[4].SqlDbType = SqlDbType.Int;

                        // The value is passed as a string; SqlDbType.Int makes ADO.NET convert it
                        // when the command runs, so a non-numeric value fails at that point.
                        spar[5].Value = gridPermision.GetValue("PGroupID").ToString();
                        spar[5].ParameterName = "@PGroupID";
                        spar[5].SqlDbType = SqlDbType.Int;

                        spar[6].Value = gridPermision.GetValue("PCode").ToString();
                        spar[6].ParameterName = "@PCode";
                        spar[6].SqlDbType = SqlDbType.Int;

                        spar[7].Value = 4;
                        spar[7].ParameterName = "@TypeID";
                        spar[7].SqlDbType = SqlDbType.Int;

                        spar[8].Value = 0;
                        spar[8].ParameterName = "@ErrorMessage";
                        spar[8].SqlDbType = SqlDbType.NVarChar;
                        spar[8].Direction = ParameterDirection.Output;
                        spar[8].Size = 300;

                        spar[9].Value = 0;
                        spar[9].ParameterName = "@LevelID";
                        spar[9].SqlDbType = SqlDbType.Int;


                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", spar);
                        if (int.Parse(spar[3].Value.ToString()) != 0)
                        {
                            LoadPermision();
                        }
                        else
                        {
                            MessageBox.Show(spar[8].Value.ToString());
                        }
                    }
                }
            }
        }

       private void gridPrize_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            int UserID = Convert.ToInt32(Pub1.MyUserCode);
            if (!(Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(UserID, 2, 527).IsWrite))
            {
                MessageBox.Show("دسترسی و امکان اصلاح نداری");
                return;
            }
            if (e.Column != null)
            {
                if (e.Column.DataMember == "Deleted")
                {
                    DataTable dtChack = Utility.DataAdapter(@"DECLARE @combinedString VARCHAR(MAX)
                                    SELECT @combinedString = COALESCE(@combinedString + ', ', '') + (CAST(CASE WHEN FactType =12 THEN 'ف' WHEN FactType =13 THEN 'م' ELSE 'س' END   AS VARCHAR(6)) +'/' +  CAST(FinancYear AS VARCHAR(5)) + '/' +  CAST(FactNo AS VARCHAR(10))) 
                                    FROM dbo.S_SalesPromotion 
                                     WHERE   PrizeDetailID = " + gridPrize.GetValue("PrizeDetailID").ToString() + " SELECT @combinedString as FactsNo ");
                    if (dtChack.Rows.Count > 0 && dtChack.Rows[0]["FactsNo"] != DBNull.Value)
                    {
                        MessageBox.Show(" این جایزه اعطایی در فاکتورهای " + dtChack.Rows[0]["FactsNo"] +
                                        " استفاده شده است حذف یااصلاح امکان پذیر نیست ");
                        return;
                    }
                    if (MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.Yes)
                    {
                        SqlParameter[] spar = new SqlParameter[10];
                        for (int i = 0; i < spar.Length; i++)
                        {
                            spar[i] = new SqlParameter();
                        }

                        spar[0].Value = 0;
                        spar[0].ParameterName = "@PromotionID";
                        spar[0].SqlDbType = SqlDbType.Int;

                        spar[1].Value = 0;
                        spar[1].ParameterName = "@ConditionID";
                        spar[1].SqlDbType = SqlDbType.Int;

                        spar[2].Value = gridPrize.GetValue("PrizeID").ToString();
                        spar[2].ParameterName = "@PrizeID";
                        spar[2].SqlDbType = SqlDbType.Int;

                        spar[3].Value = 0;
                        spar[3].ParameterName = "@OK";
                        spar[3].SqlDbType = SqlDbType.Int;
                        spar[3].Direction = ParameterDirection.Output;

                        spar[4].Value = gridPrize.GetValue("PrizeDetailID").ToString();
                        spar[4].ParameterName = "@RegID";
                        spar[4].SqlDbType = SqlDbType.Int;

                        spar[5].Value = 0;
                        spar[5].ParameterName = "@PGroupID";
                        spar[5].SqlDbType = SqlDbType.Int;

                        spar[6].Value = 0;
                        spar[6].ParameterName = "@PCode";
                        spar[6].SqlDbType = SqlDbType.Int;

                        spar[7].Value = 1;
                        spar[7].ParameterName = "@TypeID";
                        spar[7].SqlDbType = SqlDbType.Int;

                        spar[8].Value = 0;
                        spar[8].ParameterName = "@ErrorMessage";
                        spar[8].SqlDbType = SqlDbType.NVarChar;
                        spar[8].Direction = ParameterDirection.Output;
                        spar[8].Size = 300;

                        spar[9].Value = 0;
                        spar[9].ParameterName = "@LevelID";
                        spar[9].SqlDbType = SqlDbType.Int;


                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", spar);
                        if (int.Parse(spar[3].Value.ToString()) != 0)
                        {
                            // Only the prize grid is requeried; the condition and basket grids are
                            // unchanged by a prize delete.
                            LoadPrize(gridCondition.GetValue("ConditionID").ToString());
                        }
                        else
                        {
                            MessageBox.Show(spar[8].Value.ToString());
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Fills the basket grid with the literal Deleted column that gridBasket_LinkClicked reacts
        /// to. Basket goods whose CatCode is not 11, or whose code has no match in Good, are not
        /// listed.
        /// </summary>
        private void LoadBasket(String ConditionID)
        {
            gridBasket.DataSource = Utility.DataAdapter(@"SELECT     N'حذف' Deleted,    b.ConditionID, b.RegID, b.GoodCode, b.Amount, p.GoodName, p.CatCode
FROM            S_PromotionConditionBasket AS b INNER JOIN
                         Good AS p ON b.GoodCode = p.GoodCode
WHERE        (p.CatCode = 11) AND (b.ConditionID = " + ConditionID + ")");
        }

        /// <summary>
        /// Requeries every condition level of the promotion, so callers use it after any add,
        /// delete or status change. The left join keeps levels that have no prize header, and their
        /// prize-type text becomes empty.
        /// </summary>
        private void LoadCondition()
        {
            gridBasket.DataSource = null;
            gridPrize.DataSource = null;
            // ConStatus is returned as 0 when NULL, because LoadingRow compares it to "0".
            // CalculateDesc is the calculation text, a space, the prize-type text, then the log in
            // parentheses; ISNULL drops the parentheses when ConStatusLog is NULL.
            gridCondition.DataSource = Utility.DataAdapter(@"SELECT   SPC.PromotionID, SPC.ConditionID, SPC.LevelID, SPC.ConditionType,
(case SPC.ConditionType when 1 then N'تعدادی' when 2 then N'ریالی' else '' end) AS ConditionTypeDesc,SPC.Amount, SPC.CalculateID,
case when isnull(ConStatusLog,'')=''
then (case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end) else
(case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end) END + ' ' +
(CASE SPH.PrizeType WHEN 1 THEN N'خطی' WHEN 2 THEN N'انتخابی <یا>' WHEN 3 THEN N'انتخابی <سبد کالا>' WHEN 4 THEN N'انتخابی <پلکانی>' ELSE '' end)  + ISNULL( ' (' + ConStatusLog + ') ','') AS CalculateDesc,
SPC.RatioID,
(case SPC.RatioID when 1 then N'هر' when 2 then N'ثابت' else '' end) AS RatioIDDesc,isnull(SPC.ConStatus,0) AS ConStatus
      FROM S_PromotionConditions SPC LEFT OUTER JOIN S_PromotionPrizeHeader SPH ON SPC.ConditionID = SPH.ConditionID AND SPC.LevelID = SPH.LevelID 
WHERE        (SPC.PromotionID = " + PromotionID + ")");
        }

        /// <summary>
        /// Builds the permission list in two halves: group 1 members are named from Inventory by
        /// InvCode, and all other groups from A_DetailAccIdent by DetailAccCode. The inner joins
        /// drop members whose code has no match.
        /// </summary>
        private void LoadPermision()
        {
            gridPermision.DataSource = Utility.DataAdapter(@"SELECT  N'حذف' Deleted,   S_PromotionPermision.PGroupID, S_PromotionPermision.PCode, S_PromotionPermision.PromotionID,
 S_PromotionPermisionPGroup.PGroupName, 
                         derivedtbl_1.DetailAccDesc
FROM            S_PromotionPermision INNER JOIN
                S_PromotionPermisionPGroup ON S_PromotionPermision.PGroupID = S_PromotionPermisionPGroup.PGroupID 
				INNER JOIN
                (SELECT        t2.DetailAccCode, t2.DetailAccDesc
                FROM            A_DetailAccIdent AS t2 ) AS derivedtbl_1 ON 
				S_PromotionPermision.PCode = derivedtbl_1.DetailAccCode
WHERE        (S_PromotionPermision.PromotionID = " + PromotionID + @")and  S_PromotionPermision.PGroupID<>1
union all
SELECT  N'حذف' Deleted,   S_PromotionPermision.PGroupID, S_PromotionPermision.PCode, S_PromotionPermision.PromotionID,
 S_PromotionPermisionPGroup.PGroupName, 
                         t2.InvName DetailAccDesc
FROM            S_PromotionPermision INNER JOIN
                S_PromotionPermisionPGroup ON S_PromotionPermision.PGroupID = S_PromotionPermisionPGroup.PGroupID 
				INNER JOIN    Inventory AS t2  ON 
				S_PromotionPermision.PCode = t2.InvCode
WHERE        (S_PromotionPermision.PromotionID = " + PromotionID + ") and  S_PromotionPermision.PGroupID=1");
        }

        /// <summary>
        /// Requires a current condition row, since LevelID is read from it; the ConditionID
        /// argument alone does not pick the level.
        /// </summary>
        private void LoadPrize(String ConditionID)
        {
            // PrizeQty is returned as text with a suffix chosen by PrizeQtyType 0 or 1, and as '0'
            // when the quantity is 0 or the type is anything else. The left join to Good keeps
            // prize lines whose good is missing, with a NULL GoodName.
            gridPrize.DataSource = Utility.DataAdapter(@"SELECT   N'حذف' Deleted,     h.ConditionID, h.PrizeID, h.PrizeType,
            d.GoodCode, d.PrizeAmount, d.PrizeAmountSupplier,
   (CASE WHEN isnull(d.PrizeQtyType, 0)=0 and d.PrizeQty<>0
     THEN cast (d.PrizeQty as varchar(20))+N' (ثابت) ' 
WHEN isnull(d.PrizeQtyType, 0)=1 and d.PrizeQty<>0 THEN 
	 cast (d.PrizeQty as varchar(20))+N' (درصد) ' else '0' end)PrizeQty
, d.PrizeQtySupplier, d.PrizePercent, 
            d.PrizePercentSupplier,  cast(d.PrizePaymentDay as varchar(4))
			+(case d.PrizePaymenttype when 1 then N'فرجه کل کالاهای فاکتور' when 2 then  N'فرجه کل کالاهای تامین کننده' WHEN 7 THEN N' انقضا زیر 30 روز' WHEN 3 THEN  N' انقضا 30 تا 60 روز ' WHEN 4 THEN  N' انقضا 60 تا 90 روز ' WHEN 5 THEN  N' انقضا 90 تا 180 روز' WHEN 6 THEN  N' انقضا 180 تا 365 روز'   else '' end)PrizePaymentDay, d.PrizePaymentDaySupplier, d.PrizeDetailID,p.GoodName
 ,(CASE h.PrizeType WHEN 1 THEN N'خطی' WHEN 2 THEN N'انتخابی (یا)' WHEN 3 THEN N'انتخابی (سبد کالا)' WHEN 4 THEN N'انتخابی (پلکانی)' ELSE '' end) As PrizeTypeDesc
  
FROM            S_PromotionPrizeHeader AS h INNER JOIN
                         S_PromotionPrizeDetails AS d ON h.PrizeID = d.PrizeID  left outer JOIN
                         Good AS p ON d.GoodCode = p.GoodCode
WHERE        (h.ConditionID = " + ConditionID + ") and  (h.LevelID = " + gridCondition.GetValue("LevelID").ToString() + ")");
        }

        /// <summary>
        /// Opens the copy dialog for the current condition after two checks: the current level must
        /// have at least one prize, and no active level of this condition may hold more than one
        /// prize detail.
        /// </summary>
        private void menuCopy_Click(object sender, EventArgs e)
        {
            if (gridCondition.GetValue("ConditionID") == null)
            {
                MessageBox.Show("این ردیف خالی است");
            }
            else
                if (gridPrize.GetValue("GoodCode") != null && gridPrize.RowCount != 0)
                {
                    // Counts prize details per active level of this condition; a level with three
                    // details gives a count of 3, the HAVING keeps it, and the message names that
                    // level's LevelID. Details whose good has no match in goodv are not counted.
                    DataTable DT = Utility.DataAdapter(  
                       @" SELECT C.PromotionID, PH.ConditionID,PH.LevelID ,count(CB.PrizeDetailID) AS Cdbl   FROM S_PromotionPrizeDetails  CB  INNER JOIN S_PromotionPrizeHeader PH ON  CB.PrizeID = PH.PrizeID  INNER join S_PromotionConditions C ON  PH.ConditionID = C.ConditionID AND  PH.LevelID = C.LevelID  inner JOIN goodv G ON  CB.GoodCode = G.goodcode  WHERE  C.ConStatus = 0 and C.ConditionID = " + gridCondition.GetValue("ConditionID").ToString() + " GROUP BY  PH.ConditionID, PH.LevelID, C.PromotionID  HAVING  count(CB.PrizeDetailID) > 1");
                    if (DT.Rows.Count > 0)
                    {
                        MessageBox.Show(" پله "+ DT.Rows[0]["LevelID"] +" چند کالا در یک پله میباشد قبل از کپی باید اصلاح گردد  ");
                    }
                    else { 
                    FrmPromotionEntryCopy f = new FrmPromotionEntryCopy();
                    f.PromotionID = PromotionID;
                    f.PromotionDesc = this.txtName.Text;
                    f.SupplierID = UCSupplier.ID;
                    f.SupplierName = UCSupplier.Value;
                    f.ConditionID = int.Parse(gridCondition.GetValue("ConditionID").ToString());
                    f.ShowDialog();
                    // The copy dialog is modal; the list is reloaded when it closes so that any
                    // copied conditions appear.
                    LoadCondition();
                    }
                }
                else
                {
                    MessageBox.Show("جوایز این پله خالی است قبل از عملیات بعدی پله کنونی اصلاح گردد");
                }
        }

        /// <summary>
        /// Opens the simple linear-condition editor after checking that a supplier and a name are
        /// present; the supplier ID is parsed to an int here, while the other editors receive it as
        /// a string.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            if (UCSupplier.ID == "-1")
            {
                MessageBox.Show("انتخاب تامین کننده الزامی می باشد");
                return;
            }
            if (this.txtName.Text.Trim() != "")
            {
                FrmPromotionConditionSimpleEntry F = new FrmPromotionConditionSimpleEntry();
                F.PromotionID = PromotionID;
                F.SupplierID = Int32.Parse(UCSupplier.ID);
                F.ShowDialog();
                LoadCondition();
            }
            else
            {
                MessageBox.Show("وارد کردن نام الزامی می باشد");
            }
        }

        /// <summary>
        /// Same delete path as clicking the Deleted link in the basket grid, reached from the
        /// basket context menu.
        /// </summary>
        private void toolStripMenuItemDelGoodCode_Click(object sender, EventArgs e)
        {
            if (DelGridBasketGood(ShowType, (int)gridBasket.GetValue("RegID"), (int)gridCondition.GetValue("ConditionID")))
            {
                MessageBox.Show("حذف انجام شد");
            }
            else
            {
                MessageBox.Show("خطا در حذف کالای مشروط");
            }
        }

        /// <summary>
        /// Adds the goods picked in the product selector to the current condition's basket. When a
        /// supplier is chosen, the selector is limited by t2.Capacity to that supplier's goods.
        /// </summary>
        private void toolStripMenuItemNewGoodCode_Click(object sender, EventArgs e)
        {
            if (gridCondition.GetValue("ConditionID") != null)
            {
                FrmShowDataSelector fr = new FrmShowDataSelector();
                fr.MultiSelect = true;
                if (UCSupplier.ID != "-1" && UCSupplier.ID.Trim() != "")
                {
                    fr.StrWhere = " and t2.Capacity=" + UCSupplier.ID;
                }
                fr.TName = UCSelector.TableMainName.Product;
                fr.ShowDialog();
                if (fr.DT != null)
                {
                    if (fr.DT.Rows.Count != 0)
                    {
                        string dblPCodes = "";
                        // Every picked ID is compared with every basket row; picking 100 and 200
                        // when 200 is already listed gives ",200", and then nothing is inserted.
                        for (int i = 0; i < fr.DT.Rows.Count; i++)
                        {
                            for (int j = 0; j < gridBasket.RowCount; ++j)
                            {
                                // Only the picked ID is trimmed, so the grid's GoodCode must match
                                // it exactly, spaces included.
                                if (fr.DT.Rows[i]["ID"].ToString().Trim() == gridBasket.GetRow(j).Cells["GoodCode"].Value.ToString())
                                {
                                    dblPCodes = dblPCodes + "," + fr.DT.Rows[i]["ID"].ToString().Trim();
                                }
                            }
                        }
                        if (dblPCodes == "")
                        {
                            this.Cursor = Cursors.Default;
                            SqlParameter[] spar = new SqlParameter[3];
                            for (int i = 0; i < spar.Length; i++)
                            {
                                spar[i] = new SqlParameter();
                            }

                            // The selector's DataTable is sent whole as a table-valued parameter,
                            // so its columns must line up in order with dbo.ProductTableValue.
                            spar[0].Value = fr.DT;
                            spar[0].ParameterName = "@dtProd";
                            spar[0].SqlDbType = SqlDbType.Structured;
                            spar[0].TypeName = "dbo.ProductTableValue";

                            spar[1].Value = (int)gridCondition.GetValue("ConditionID");
                            spar[1].ParameterName = "@ConditionID";
                            spar[1].SqlDbType = SqlDbType.Int;

                            spar[2].Value = 0;
                            spar[2].ParameterName = "@OK";
                            spar[2].SqlDbType = SqlDbType.Int;
                            spar[2].Direction = ParameterDirection.Output;


                            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionConditionBasket", spar);
                            if (int.Parse(spar[2].Value.ToString()) != 0)
                            {
                                // Rebinding uses GetBasket, which returns the same rows as
                                // LoadBasket but without the Deleted column.
                                gridBasket.DataSource = GetBasket(((int)gridCondition.GetValue("ConditionID")));
                                fr.Dispose();
                            }
                            else
                            {
                                MessageBox.Show("خطا در ثبت");
                            }
                        }
                        else
                        {
                            // The list of duplicates starts with a comma because each code is
                            // appended with a leading separator.
                            MessageBox.Show("کالا در لیست موجود می باشد : \n" + dblPCodes);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Enter runs the same search as the button; the handler is called with null arguments
        /// because it does not use them.
        /// </summary>
        private void txtProdSearch_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                if (this.txtProdSearch.Text.Trim()!="")
                {
                    this.btnProdSearch_Click(null, null);
                }
            }
        }

        /// <summary>
        /// Saves the header. With ShowType 3 it inserts a new row under a freshly computed ID;
        /// otherwise it updates the dates and the name of the existing row, and the supplier is not
        /// written. The checks run in order: permission, then supplier, then name.
        /// </summary>
        private void uiButton1_Click(object sender, EventArgs e)
        {
            if (!(Pub1.objConnect.DeveloperFlag || MainPage.GetPermision(Convert.ToInt32(Pub1.MyUserCode), 2, 527).IsWrite)) { MessageBox.Show("دسترسی ندارید"); return; }
            if (UCSupplier.ID == "-1")
            {
                MessageBox.Show("انتخاب تامین کننده الزامی می باشد");
                return;
            }
            if (this.txtName.Text.Trim() == "")
            {
                MessageBox.Show("وارد کردن نام الزامی می باشد");
                return;
            }
            if (ShowType == 3)
            {
                if (MessageBox.Show("آیا برای ثبت مطمئن هستید؟", "سوال",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.Yes)
            {
                // The new ID is the current maximum plus one, for example 41 gives 42 and an empty
                // table gives 1, and it is stored in PromotionID before the insert runs.
                PromotionID = int.Parse(Utility.ReturnStrFromSql("select isnull(max(PromotionID),0)+1 from S_PromotionHeader"));
                // The new header starts with status 0. The dates are stored as the calendars'
                // text, and RegLogDate holds the server date and time joined by ' : '.
                if (Utility.ExecutCommand(
                    @"DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));
		declare @time char(5)=(select convert(char(5),cast (GETDATE() as time)))
INSERT   
INTO              S_PromotionHeader(PromotionID, StartDate, EndDate, PromotionStatus, SupplierID, PromotionName, RegDate,UserRegID,RegLogDate)
VALUES        (" + PromotionID + ",'" + startdate.TextDate + "','" + enddate.TextDate + "',0," + UCSupplier.ID + ",N'" + this.txtName.Text.Replace("'", "''") + "','" + Utility.GetDateNow() + @"'
               , " + Pub1.MyUserCode + ",@CurDate+' : '+@time)"))
                {
                    // Disabling the confirm button after a successful insert stops a second click
                    // from creating another header with yet another ID.
                    this.btnOk.Enabled = false;
                    this.btnNew.Enabled = true;
                    this.radButton1.Enabled = true; 
                    this.btnDelete.Enabled = true;
                    this.uiButton5.Enabled = true;
                    this.cmbPGroup.Enabled = true;
                    this.UCSupplier.Enabled = true;
                    this.btnStepNew.Visible = true;
                    this.btnStepSelective.Visible = true;
                    this.btnStepDisable.Visible = true;
                    this.contextMenuStrip1.Enabled = true;
                    this.contextMenuStrip2.Enabled = true;
                    this.gridBasket.DataSource = null;
                    this.gridPrize.DataSource = null;
                    // A new promotion has no conditions yet, so all three grids are emptied.
                    this.gridCondition.DataSource = null;                    
                }
            }
            }
            else
            {
                if (MessageBox.Show("آیا برای ثبت ویرایش مطمئن هستید؟", "سوال",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.Yes)
                {
                    if (Utility.ExecutCommand(
                        @"update  S_PromotionHeader 
       set  StartDate='" + startdate.TextDate + "', EndDate='" + enddate.TextDate + @"',  PromotionName=N'" + this.txtName.Text.Replace("'", "''") +
                        @"' where PromotionID=" + PromotionID + ""))
                    {
                        // After an update the editing controls are enabled, matching the state the
                        // insert branch leaves.
                        this.btnOk.Enabled = false;
                        this.btnNew.Enabled = true;
                        this.radButton1.Enabled = true;
                        this.btnDelete.Enabled = true;
                        this.uiButton5.Enabled = true;
                        this.cmbPGroup.Enabled = true;
                        this.UCSupplier.Enabled = true;
                        this.btnStepNew.Visible = true;
                        this.btnStepSelective.Visible = true;
                        this.btnStepDisable.Visible = true;
                        this.contextMenuStrip1.Enabled = true;
                        this.contextMenuStrip2.Enabled = true;
                    }
                }
            }
        }

        /// <summary>
        /// Closes without saving; any change not confirmed is lost.
        /// </summary>
        private void uiButton2_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Creates a new condition at level 1 with IsNewLevel 0. There is no permission check here,
        /// because Load disables this button for users without write access.
        /// </summary>
        private void uiButton3_Click(object sender, EventArgs e)
        {
            if (UCSupplier.ID == "-1")
            {
                MessageBox.Show("انتخاب تامین کننده الزامی می باشد");
                return;
            }
            if (this.txtName.Text.Trim() != "")
            {
                FrmPromotionConditionEntry F = new FrmPromotionConditionEntry();
                F.SupplierID = UCSupplier.ID;
                F.PromotionID = PromotionID;
                F.LevelID = 1;
                F.IsNewLevel = 0;
                F.ShowDialog();
                LoadCondition();
            }
            else
            {
                MessageBox.Show("وارد کردن نام الزامی می باشد");
            }
        }

        private void uiButton4_Click(object sender, EventArgs e)
        {
        }

        private void uiButton5_Click(object sender, EventArgs e)
        {
            DataTable dtIsFinal = Utility.DataAdapter(@"DECLARE @combinedString VARCHAR(MAX)
                                    SELECT @combinedString = COALESCE(@combinedString + ', ', '') + (CAST(CASE WHEN FactType =12 THEN 'ف' WHEN FactType =13 THEN 'م' ELSE 'س' END   AS VARCHAR(6)) +'/' +  CAST(FinancYear AS VARCHAR(5)) + '/' +  CAST(FactNo AS VARCHAR(10))) 
                                    FROM dbo.S_SalesPromotion 
                                     WHERE   ConditionID = " + gridCondition.GetValue("ConditionID").ToString() + @" SELECT @combinedString as FactsNo ");
            if (dtIsFinal.Rows.Count > 0 && dtIsFinal.Rows[0]["FactsNo"] != DBNull.Value)
            {
                MessageBox.Show(" این جایزه اعطایی در فاکتورهای " + dtIsFinal.Rows[0]["FactsNo"] +
                                " استفاده شده است حذف یااصلاح امکان پذیر نیست ");
                return;
            }
            if (MessageBox.Show("آیا برای حذف رکورد انتخابی مطمئن هستید؟", "سوال",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) == DialogResult.Yes)
            {
                SqlParameter[] spar = new SqlParameter[10];
                for (int i = 0; i < spar.Length; i++)
                {
                    spar[i] = new SqlParameter();
                }

                spar[0].Value = PromotionID;
                spar[0].ParameterName = "@PromotionID";
                spar[0].SqlDbType = SqlDbType.Int;

                spar[1].Value = gridCondition.GetValue("ConditionID").ToString();
                spar[1].ParameterName = "@ConditionID";
                spar[1].SqlDbType = SqlDbType.Int;

                spar[2].Value = 0;
                spar[2].ParameterName = "@PrizeID";
                spar[2].SqlDbType = SqlDbType.Int;

                spar[3].Value = 0;
                spar[3].ParameterName = "@OK";
                spar[3].SqlDbType = SqlDbType.Int;
                spar[3].Direction = ParameterDirection.Output;

                spar[4].Value = 0;
                spar[4].ParameterName = "@RegID";
                spar[4].SqlDbType = SqlDbType.Int;

                spar[5].Value = 0;
                spar[5].ParameterName = "@PGroupID";
                spar[5].SqlDbType = SqlDbType.Int;

                spar[6].Value = 0;
                spar[6].ParameterName = "@PCode";
                spar[6].SqlDbType = SqlDbType.Int;

                spar[7].Value = 6;
                spar[7].ParameterName = "@TypeID";
                spar[7].SqlDbType = SqlDbType.Int;

                spar[8].Value = 0;
                spar[8].ParameterName = "@ErrorMessage";
                spar[8].SqlDbType = SqlDbType.NVarChar;
                spar[8].Direction = ParameterDirection.Output;
                spar[8].Size = 300;

                spar[9].Value = gridCondition.GetValue("LevelID").ToString();
                spar[9].ParameterName = "@LevelID";
                spar[9].SqlDbType = SqlDbType.Int;

                // On success the whole condition list is reloaded, which also empties the basket
                // and prize grids.
                Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Promotion", spar);
                if (int.Parse(spar[3].Value.ToString()) != 0)
                {
                    LoadCondition();
                }
                else
                {
                    MessageBox.Show(spar[8].Value.ToString());
                }
            }
        }

        /// <summary>
        /// Adds the entries picked in the selector as members of the chosen permission group. Group
        /// "1" opens the distribution list and "2" the customer list, and any other group leaves
        /// the selector's table choice unchanged.
        /// </summary>
        private void uiButton5_Click_1(object sender, EventArgs e)
        {
            FrmShowDataSelector F = new FrmShowDataSelector();
            F.MultiSelect = true;
            if (cmbPGroup.SelectedValue.ToString() == "1")
            {
                F.TName = UCSelector.TableMainName.Distribution;
            }
            else if (cmbPGroup.SelectedValue.ToString() == "2")
            {
                F.TName = UCSelector.TableMainName.Customer;
            }
            F.StrWhere = "";
            F.ShowDialog();
            if (F.DT != null)
            {
                if (F.DT.Rows.Count > 0)
                {
                    SqlParameter[] spar = new SqlParameter[4];
                    for (int i = 0; i < spar.Length; i++)
                    {
                        spar[i] = new SqlParameter();
                    }

                    // The picked rows travel as a table-valued parameter of type
                    // dbo.ProductTableValue, the same type used for basket goods, so the
                    // selector's columns must match it in order.
                    spar[0].Value = F.DT;
                    spar[0].ParameterName = "@dtPCode";
                    spar[0].SqlDbType = SqlDbType.Structured;
                    spar[0].TypeName = "dbo.ProductTableValue";

                    spar[1].Value = cmbPGroup.SelectedValue;
                    spar[1].ParameterName = "@PGroupID";
                    spar[1].SqlDbType = SqlDbType.Int;

                    spar[2].Value = PromotionID;
                    spar[2].ParameterName = "@PromotionID";
                    spar[2].SqlDbType = SqlDbType.Int;

                    spar[3].Value = 0;
                    spar[3].ParameterName = "@OK";
                    spar[3].SqlDbType = SqlDbType.Int;
                    spar[3].Direction = ParameterDirection.Output;

                    Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_PromotionPermision", spar);
                    if (int.Parse(spar[3].Value.ToString()) != 0)
                    {
                        // Only the permission grid is requeried after a successful insert.
                        LoadPermision();
                    }
                    else
                    {
                        MessageBox.Show("خطا در ثبت");
                    }
                }
            }
        }

        private void حذفToolStripMenuItem_Click(object sender, EventArgs e)
        {
        }
    }
}
