/*
 * Lists customer records from the accounting database in a grid, filtered by the selected
 * customer, by active or inactive status, and by class group. From the grid the user can open the
 * customer entry form for a new or an existing record, export the grid to Excel, or close the
 * window. On load, unless the developer flag is set, the enabled state of the new, edit and delete
 * menu items comes from the current user's permissions, and the group combo is filled. Retrieval
 * and edit both go through LoadData, which adds the filter clauses to a fixed base query and binds
 * the result to the grid.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using JMPUB;
using Janus.Windows.GridEX;
using ZenriRia.BaseForm;

namespace ZenriRia.DistributionSystem.Customer
{
    public class FrmCustomerEtebarat : Form
    {
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem2;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem3;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem4;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem6;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem9;
        private UCSelector ucCustomer;
        private System.Windows.Forms.Label label4;
        private Telerik.WinControls.UI.RadMenu radMenu1;
        private System.Windows.Forms.CheckBox chkDeActive;
        private System.Windows.Forms.CheckBox chkActive;
        private System.Windows.Forms.ComboBox cmbGroup;
        private System.Windows.Forms.Label label31;
        private Janus.Windows.GridEX.GridEX gridBatch;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Load is attached here instead of in the designer code, so the permission and combo setup
        /// runs each time the form is first shown.
        /// </summary>
        public FrmCustomerEtebarat()
        {
            InitializeComponent();
            this.Load += new EventHandler(FrmCustomerHeader_Load);
        }

        /// <summary>
        /// When the developer flag is on, the three menu items keep the enabled state set in the
        /// designer. Otherwise each item asks for the same form and column permission and reads a
        /// different flag from the result.
        /// </summary>
        private void FrmCustomerHeader_Load(object sender, EventArgs e)
        {
            if (!Pub1.objConnect.DeveloperFlag)
            {
                // int.Parse throws if the stored user code is not numeric.
                int MyUserCode = int.Parse(Pub1.MyUserCode);

                this.radMenuItem2.Enabled = MainPage.GetPermision(MyUserCode, (int)MainPage.EnumForms.Header, (int)MainPage.EnumTabelatColumn.DetailClass).IsWriteAll;
                this.radMenuItem3.Enabled = MainPage.GetPermision(MyUserCode, (int)MainPage.EnumForms.Header, (int)MainPage.EnumTabelatColumn.DetailClass).IsWrite;
                this.radMenuItem4.Enabled = MainPage.GetPermision(MyUserCode, (int)MainPage.EnumForms.Header, (int)MainPage.EnumTabelatColumn.DetailClass).IsDel;

            }
            // Only classes of type 2 are loaded, the same type the base query in LoadData allows,
            // so the combo offers only classes that can appear in the grid.
            DataTable dt = Utility.DataAdapter("select classcode,classdesc from A_DetailClass where classtype=2");
            cmbGroup.DataSource = dt;
            cmbGroup.DisplayMember = "classdesc";
            cmbGroup.ValueMember = "classcode";
            // With no selection, LoadData skips the class filter until the user picks a group.
            cmbGroup.SelectedIndex = -1;
        }

        private void radMenuItem1_Click(object sender, EventArgs e)
        {
            this.Cursor = Cursors.WaitCursor;
            LoadData();
            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// Each clause starts with " and " so it can follow the base WHERE directly. For example,
        /// customer 1203 with only the active box checked gives " and i.DetailAccCode=1203 and
        /// c.ForiegnStatus&lt;&gt;1". When both boxes are checked, or neither is, no status clause
        /// is added.
        /// </summary>
        private void LoadData()
        {
            string Where = "";
            long customerCode;
            // "-1" is the selector's designer default and stands for no customer. TryParse lets
            // only numeric IDs into the query text.
            if (ucCustomer.ID != "" && ucCustomer.ID != "-1" && long.TryParse(ucCustomer.ID, out customerCode))
            {
                Where = Where + " and i.DetailAccCode=" + customerCode;
            }
            if (chkActive.Checked && !chkDeActive.Checked)
            {
                // In SQL, a NULL ForiegnStatus fails both this test and the "=1" test, so such
                // rows appear only when no status clause is added.
                Where += " and c.ForiegnStatus<>1";
            }
            if (!chkActive.Checked && chkDeActive.Checked)
            {
                Where += " and c.ForiegnStatus=1";
            }
            long classCode;
            if (cmbGroup.SelectedIndex>-1 && long.TryParse(Convert.ToString(cmbGroup.SelectedValue), out classCode))
            {
                Where = Where + " and t.ClassCode ="+ classCode;
            }
            // AND binds tighter than OR, so the subquery returns every class code when the
            // developer flag is True and otherwise only the classes allowed for the user's type. A
            // Dsc3 that is null, zero or negative is returned as null.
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
-- c.Spec34, c.Spec33,
c.Spec35, c.Spec36,
c.Spec37, c.Spec38, isnull(c.Spec39,0)Spec39 , isnull(c.Spec40,0)Spec40, isnull(c.Spec41,0)Spec41, isnull(c.Spec42,0)Spec42, isnull(c.Spec43,0)Spec43,isnull(c.Spec34,0)Spec34,isnull(c.Spec44,0)Spec44,isnull(c.Spec46,0)Spec46,isnull(c.IssuePlace,0)IssuePlace,
--c.Spec41, c.Spec42,
(case c.ForiegnStatus when 0 then N'فعال' else N'غیر فعال' end)ForiegnStatusDesc
FROM            A_DetailAccIdent AS i INNER JOIN
                         CompanyPersonIdent AS c ON i.DetailAccCode = c.CompanyCode INNER JOIN
                         A_DetailClass AS t ON i.DetailClass = t.ClassCode LEFT OUTER  JOIN dbo.A_DetailAccIdent D ON c.ActArea = D.DetailAccCode
WHERE        (t.ClassType = 2) and i.DetailClass in (select classcode FROM            Z_UserSys INNER JOIN
                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode
						  AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode
						  where     (Z_UserSys.UserCode = " + JMPUB.Pub1.MyUserCode + @") AND (I_UserTypeDetailClassAllow.AllowFlag = 1) or   ('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + "')) " + Where);
        }
       

        private void radMenuItem9_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            // Exports whatever rows the grid currently holds, with any filtering applied.
            Utility.showExcel(gridBatch, false);
        }

        /// <summary>
        /// The selected record is passed to the entry form in edit mode with ShowType 1, together
        /// with its grid row.
        /// </summary>
        private void radMenuItem3_Click(object sender, EventArgs e)
        {
            this.Cursor = Cursors.WaitCursor;
            // The current record's key is captured before the reload and its row restored after it,
            // so the entry form receives freshly loaded values for the same record.
            object key = gridBatch.GetValue("DetailAccCode");
            LoadData();
            foreach (GridEXRow gr in gridBatch.GetRows())
            {
                // object.Equals compares the boxed values, so the row matches only when the
                // reloaded key has the same type and value. If no row matches, the current row is
                // whichever row the reload left selected.
                if (object.Equals(gr.Cells["DetailAccCode"].Value, key))
                {
                    gridBatch.MoveTo(gr);
                    break;
                }
            }
            FrmCustomerEntry frm = new FrmCustomerEntry();
            frm.Customer = gridBatch.GetValue("DetailAccCode").ToString();
            frm.CustomerName = gridBatch.GetValue("DetailAccDesc").ToString();
            frm.ShowType = 1;
            frm.RowValue = gridBatch.CurrentRow;
            frm.IsEdit = true;
            frm.Show();
            this.Cursor = Cursors.Default;
        }

        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            this.Cursor = Cursors.WaitCursor;
            // A new entry form gets no customer or row values, only IsEdit set to false.
            FrmCustomerEntry frm = new FrmCustomerEntry();
            frm.IsEdit = false;
            frm.Show();
            this.Cursor = Cursors.Default;
        }


        #region Dispose
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Windows Form Designer generated code
        /// <summary>
        /// The grid's column layout comes from the resource string, not from code. The menu items
        /// get their Click handlers here.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridBatch_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmCustomerEtebarat));
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.cmbGroup = new System.Windows.Forms.ComboBox();
            this.label31 = new System.Windows.Forms.Label();
            this.chkDeActive = new System.Windows.Forms.CheckBox();
            this.chkActive = new System.Windows.Forms.CheckBox();
            this.radMenu1 = new Telerik.WinControls.UI.RadMenu();
            this.radMenuItem1 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem2 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem3 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem4 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem6 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem9 = new Telerik.WinControls.UI.RadMenuItem();
            this.ucCustomer = new UCSelector();
            this.label4 = new System.Windows.Forms.Label();
            this.gridBatch = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.cmbGroup);
            this.radGroupBox1.Controls.Add(this.label31);
            this.radGroupBox1.Controls.Add(this.chkDeActive);
            this.radGroupBox1.Controls.Add(this.chkActive);
            this.radGroupBox1.Controls.Add(this.radMenu1);
            this.radGroupBox1.Controls.Add(this.ucCustomer);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1228, 111);
            this.radGroupBox1.TabIndex = 16;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // cmbGroup
            // 
            this.cmbGroup.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.cmbGroup.FormattingEnabled = true;
            this.cmbGroup.Location = new System.Drawing.Point(733, 84);
            this.cmbGroup.Name = "cmbGroup";
            this.cmbGroup.Size = new System.Drawing.Size(419, 21);
            this.cmbGroup.TabIndex = 65;
            // 
            // label31
            // 
            this.label31.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.label31.AutoSize = true;
            this.label31.ForeColor = System.Drawing.Color.Black;
            this.label31.Location = new System.Drawing.Point(1156, 88);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(37, 13);
            this.label31.TabIndex = 64;
            this.label31.Text = "طبقه :";
            // 
            // chkDeActive
            // 
            this.chkDeActive.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.chkDeActive.AutoSize = true;
            this.chkDeActive.Location = new System.Drawing.Point(439, 61);
            this.chkDeActive.Name = "chkDeActive";
            this.chkDeActive.Size = new System.Drawing.Size(109, 17);
            this.chkDeActive.TabIndex = 38;
            this.chkDeActive.Text = "مشتریان غیر فعال";
            this.chkDeActive.UseVisualStyleBackColor = true;
            // 
            // chkActive
            // 
            this.chkActive.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.chkActive.AutoSize = true;
            this.chkActive.Checked = true;
            this.chkActive.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkActive.Location = new System.Drawing.Point(593, 61);
            this.chkActive.Name = "chkActive";
            this.chkActive.Size = new System.Drawing.Size(90, 17);
            this.chkActive.TabIndex = 37;
            this.chkActive.Text = "مشتریان فعال";
            this.chkActive.UseVisualStyleBackColor = true;
            // 
            // radMenu1
            // 
            this.radMenu1.AutoSize = false;
            this.radMenu1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radMenu1.Items.AddRange(new Telerik.WinControls.RadItem[] {
            this.radMenuItem1,
            this.radMenuItem2,
            this.radMenuItem3,
            this.radMenuItem4,
            this.radMenuItem6,
            this.radMenuItem9});
            this.radMenu1.Location = new System.Drawing.Point(2, 18);
            this.radMenu1.Name = "radMenu1";
            this.radMenu1.Size = new System.Drawing.Size(1224, 30);
            this.radMenu1.TabIndex = 36;
            this.radMenu1.Text = "radMenu1";
            this.radMenu1.ThemeName = "Office2010Blue";
            // 
            // radMenuItem1
            // 
            this.radMenuItem1.AccessibleDescription = "بازیابی اطلاعات";
            this.radMenuItem1.AccessibleName = "بازیابی اطلاعات";
            this.radMenuItem1.AutoSize = false;
            this.radMenuItem1.Bounds = new System.Drawing.Rectangle(0, 0, 105, 30);
            this.radMenuItem1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds;
            this.radMenuItem1.Image = ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.radMenuItem1.Name = "radMenuItem1";
            this.radMenuItem1.Text = "بازیابی اطلاعات";
            this.radMenuItem1.Click += new System.EventHandler(this.radMenuItem1_Click);
            // 
            // radMenuItem2
            // 
            this.radMenuItem2.AccessibleDescription = "جدید";
            this.radMenuItem2.AccessibleName = "جدید";
            this.radMenuItem2.AutoSize = false;
            this.radMenuItem2.Bounds = new System.Drawing.Rectangle(0, 0, 75, 30);
            this.radMenuItem2.Image = ZenriRia.Properties.Resources._1434298316_add;
            this.radMenuItem2.Name = "radMenuItem2";
            this.radMenuItem2.Text = "جـــــدید";
            this.radMenuItem2.Click += new System.EventHandler(this.radMenuItem2_Click);
            // 
            // radMenuItem3
            // 
            this.radMenuItem3.AccessibleDescription = "ویرایش";
            this.radMenuItem3.AccessibleName = "ویرایش";
            this.radMenuItem3.AutoSize = false;
            this.radMenuItem3.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            this.radMenuItem3.Image = ZenriRia.Properties.Resources._1434297766_Edit_16x16;
            this.radMenuItem3.Name = "radMenuItem3";
            this.radMenuItem3.Text = "ویــــرایش";
            this.radMenuItem3.Click += new System.EventHandler(this.radMenuItem3_Click);
            // 
            // radMenuItem4
            // 
            this.radMenuItem4.AccessibleDescription = "حذف";
            this.radMenuItem4.AccessibleName = "حذف";
            this.radMenuItem4.AutoSize = false;
            this.radMenuItem4.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            this.radMenuItem4.Image = ZenriRia.Properties.Resources._1434298155_trash;
            this.radMenuItem4.Name = "radMenuItem4";
            this.radMenuItem4.Text = "حــــــذف";
            // 
            // radMenuItem6
            // 
            this.radMenuItem6.AccessibleDescription = "خروجی اکسل";
            this.radMenuItem6.AccessibleName = "خروجی اکسل";
            this.radMenuItem6.AutoSize = false;
            this.radMenuItem6.Bounds = new System.Drawing.Rectangle(0, 0, 100, 30);
            this.radMenuItem6.Image = ZenriRia.Properties.Resources._1434298856_excel;
            this.radMenuItem6.Name = "radMenuItem6";
            this.radMenuItem6.Text = "خروجی اکسل";
            this.radMenuItem6.Click += new System.EventHandler(this.radMenuItem6_Click);
            // 
            // radMenuItem9
            // 
            this.radMenuItem9.AccessibleDescription = "خروج";
            this.radMenuItem9.AccessibleName = "خروج";
            this.radMenuItem9.AutoSize = false;
            this.radMenuItem9.Bounds = new System.Drawing.Rectangle(0, 0, 60, 30);
            this.radMenuItem9.Image = ZenriRia.Properties.Resources.delete;
            this.radMenuItem9.Name = "radMenuItem9";
            this.radMenuItem9.Text = "خروج";
            this.radMenuItem9.Click += new System.EventHandler(this.radMenuItem9_Click);
            // 
            // ucCustomer
            // 
            this.ucCustomer.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.ucCustomer.ID = "-1";
            this.ucCustomer.IsContinuGoodCode = false;
            this.ucCustomer.IsGroup = false;
            this.ucCustomer.Location = new System.Drawing.Point(733, 56);
            this.ucCustomer.MultiSelect = false;
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.ShowInfo = false;
            this.ucCustomer.ShowNavigat = false;
            this.ucCustomer.Size = new System.Drawing.Size(419, 22);
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TabIndex = 32;
            this.ucCustomer.TableName = UCSelector.TableMainName.Customer;
            this.ucCustomer.txtIDReadOnly = false;
            this.ucCustomer.Value = "";
            // 
            // label4
            // 
            this.label4.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(1156, 61);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(51, 13);
            this.label4.TabIndex = 29;
            this.label4.Text = "مشتری :";
            // 
            // gridBatch
            // 
            this.gridBatch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBatch.AlternatingColors = true;
            this.gridBatch.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridBatch_DesignTimeLayout.LayoutString = resources.GetString("gridBatch_DesignTimeLayout.LayoutString");
            this.gridBatch.DesignTimeLayout = gridBatch_DesignTimeLayout;
            this.gridBatch.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBatch.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.gridBatch.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridBatch.GroupByBoxVisible = false;
            this.gridBatch.Location = new System.Drawing.Point(0, 111);
            this.gridBatch.Name = "gridBatch";
            this.gridBatch.Size = new System.Drawing.Size(1228, 352);
            this.gridBatch.TabIndex = 18;
            this.gridBatch.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // FrmCustomerEtebarat
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1228, 463);
            this.Controls.Add(this.gridBatch);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmCustomerEtebarat";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "اعتبارات مشتریان";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).EndInit();
            this.ResumeLayout(false);
        }
        #endregion
    }
}
