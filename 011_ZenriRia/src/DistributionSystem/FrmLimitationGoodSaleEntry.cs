/*
 * Builds one sales-quota definition and saves it with a single stored-procedure call. The user
 * picks a group kind, then chooses entries of that kind in a selector dialog; each pick lands in
 * two parallel tables, one shown in the grid and one sent to the server. The user also enters a
 * quota amount and an apply type, then picks products, which collect in a one-column table. On
 * confirmation, both tables go to the procedure as table-valued parameters, along with the two
 * date texts, the amount, the type and the user code. The output flag decides whether the form
 * closes or shows the returned message.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;

using System.Text;
using System.Windows.Forms;
using JMPUB;
using ZenriRia.BaseForm;
using ZenriRia.Biz;
using System.Data.SqlClient;

namespace ZenriRia.DistributionSystem
{

    public class FrmLimitationGoodSaleEntry : Form
    {
        
        DataTable DTPCode, DTGoodCode;
        DataTable dtPCode;

        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private System.Windows.Forms.ComboBox cmbPGroup;
        private Janus.Windows.EditControls.UIButton uiButton5;
        private System.Windows.Forms.Label label5;
        private JALNETIXCalendar enddate;
        private JALNETIXCalendar startdate;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label4;
        private Janus.Windows.GridEX.EditControls.EditBox txtName;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private System.Windows.Forms.ComboBox cmbType;
        private System.Windows.Forms.Label label3;
        private Telerik.WinControls.UI.RadButton radButton2;
        private Janus.Windows.GridEX.GridEX gridProd;
        private Janus.Windows.GridEX.GridEX gridPermision;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private System.ComponentModel.IContainer components = null;
        
        public FrmLimitationGoodSaleEntry()
        {
            InitializeComponent();
            // All three working tables are created in the Load handler, so the click handlers rely
            // on Load having run first.
            Load += new EventHandler(FrmLimitationGoodSaleEntry_Load);
        }

        void FrmLimitationGoodSaleEntry_Load(object sender, EventArgs e)
        {
           
          // Only groups with PClassID 2 fill the combo. The selected value is the PGroupID that
          // uiButton5 maps to a selector table.
          DataTable dt= Utility.DataAdapter("SELECT PGroupID, PGroupName\r\nFROM            S_PromotionPermisionPGroup where PClassID=2");
          cmbPGroup.DataSource = dt;
          cmbPGroup.ValueMember = "PGroupID";
          cmbPGroup.DisplayMember = "PGroupName";
            
          DTPCode = new DataTable();
          DTPCode.Columns.Add("PCode");
          DTPCode.Columns.Add("PName");
          DTPCode.Columns.Add("PGroupID");
          DTPCode.Columns.Add("PGroupName");
          DTPCode.Columns.Add("Deleted");

          DTGoodCode = new DataTable();
          DTGoodCode.Columns.Add("GoodCode");


          dtPCode = new DataTable();
          dtPCode.Columns.Add("PCode");
          dtPCode.Columns.Add("PGroupID");
          dtPCode.Columns.Add("PName");

        }

        /// <summary>
        /// Any selected value other than "3" to "6" leaves the selector's TName at its default. No
        /// duplicate check is made, so picking the same entry twice adds two rows to each table.
        /// </summary>
        private void uiButton5_Click(object sender, EventArgs e)
        {
            if (cmbPGroup.SelectedIndex < 0)
            {
                MessageBox.Show("گروه را انتخاب کنید");
                return;
            }

            ZenriRia.UC.FrmShowDataSelector F = new ZenriRia.UC.FrmShowDataSelector();
            F.MultiSelect = true;
            if (cmbPGroup.SelectedValue.ToString() == "3")
            {
                F.TName = UCSelector.TableMainName.Distribution;
            }
            else if (cmbPGroup.SelectedValue.ToString() == "4")
            {
                F.TName = UCSelector.TableMainName.Visitor;
            }
            else if (cmbPGroup.SelectedValue.ToString() == "5")
            {
                F.TName = UCSelector.TableMainName.Customer;
            }
            else if (cmbPGroup.SelectedValue.ToString() == "6")
            {
                F.TName = UCSelector.TableMainName.CustomerGroup;
            }
            F.StrWhere = "";
            F.ShowDialog();

            // A null DT means the dialog returned nothing; the tables and grid are left as they
            // were.
            if (F.DT == null) return;

            if (F.DT.Rows.Count > 0)
            {
                for (int i = 0; i < F.DT.Rows.Count; i++)
                {
                    DataRow dr = DTPCode.NewRow();
                    dr[0] = F.DT.Rows[i]["ID"].ToString();
                    dr[1] = F.DT.Rows[i]["Value"].ToString();
                    // The group id is stored per row, so one quota can mix entries from several
                    // groups chosen one after another.
                    dr[2] = cmbPGroup.SelectedValue;
                    dr[3] = cmbPGroup.Text;
                    dr[4] = "حذف";
                    DTPCode.Rows.Add(dr);


                    DataRow dr2 = dtPCode.NewRow();
                    dr2[0] = F.DT.Rows[i]["ID"].ToString();
                    dr2[1] = cmbPGroup.SelectedValue;
                    dr2[2] = F.DT.Rows[i]["Value"].ToString();
                    dtPCode.Rows.Add(dr2);
                }
            }
            gridPermision.DataSource = DTPCode;
        }

        /// <summary>
        /// The amount and the type must be set before products can be picked, although neither is
        /// read here.
        /// </summary>
        private void radButton2_Click(object sender, EventArgs e)
        {
            if (txtName.Text.Trim() == "")
            {
                MessageBox.Show("تعداد سهمیه را وارد کنید");
                return;
            }
            if (cmbType.SelectedIndex < 0)
            {
                MessageBox.Show("نوع اعمال را انتخاب کنید");
                return;
            }

            ZenriRia.UC.FrmShowDataSelector F = new ZenriRia.UC.FrmShowDataSelector();
            F.MultiSelect = true;
            F.TName = UCSelector.TableMainName.Product;
            F.ShowDialog();

            if (F.DT == null)
            {
                return;
            }
            for (int i = 0; i < F.DT.Rows.Count; i++)
            {
                DataRow dr = DTGoodCode.NewRow();
                dr[0] = F.DT.Rows[i]["ID"].ToString();
                DTGoodCode.Rows.Add(dr);
            }

            // The grid shows only this selection's rows, while DTGoodCode keeps rows from every
            // earlier selection as well.
            gridProd.DataSource = F.DT;

        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// A click on the Deleted link column removes every row whose PCode matches the current
        /// grid row from both tables. For example, if code 12 was picked twice, both rows go.
        /// </summary>
        private void gridPermision_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            if(e.Column == null)
                return;

            if (e.Column.DataMember == "Deleted")
            {
                // Deleting a row in the Added state takes it out of the collection, which shifts
                // later indexes, so the loop runs backwards.
                for (int i = dtPCode.Rows.Count - 1; i >= 0; i--)
                {
                    if (dtPCode.Rows[i]["PCode"].ToString() == (gridPermision.GetValue("PCode")).ToString())
                        dtPCode.Rows[i].Delete();
                }
                for (int i = DTPCode.Rows.Count - 1; i >= 0; i--)
                {
                    var dr = DTPCode.Rows[i];
                    if (dr["PCode"].ToString() == (gridPermision.GetValue("PCode")).ToString())
                        dr.Delete();
                }
            }

            gridPermision.DataSource = DTPCode;
        }

        private void btnOk_Click(object sender, EventArgs e)
        {

            DialogResult r;

            r = MessageBox.Show("آیا برای ثبت نهایی مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            if (r == DialogResult.No)
            {
                return;
            }

            // The array holds nine parameters, matching the procedure's arguments; each is created
            // before its name, type and value are set.
            SqlParameter[] M = new SqlParameter[9];
            for (int i = 0; i < M.Length; i++)
            {
                M[i] = new SqlParameter();
            }

            M[0].Value = dtPCode;
            M[0].ParameterName = "@dtPCode";
            M[0].SqlDbType = SqlDbType.Structured;
            M[0].TypeName = "dbo.PCodeLimitationTable";

            M[1].Value = 0;
            M[1].ParameterName = "@OK";
            M[1].SqlDbType = SqlDbType.Int;
            M[1].Direction = ParameterDirection.Output;

            M[2].Value = 0;
            M[2].ParameterName = "@ErrorMessage";
            M[2].SqlDbType = SqlDbType.NVarChar;
            M[2].Direction = ParameterDirection.Output;
            // An output NVarChar needs a Size, or the returned error text cannot come back. Here
            // it holds up to 300 characters.
            M[2].Size = 300;

            M[3].Value = Pub1.MyUserCode;
            M[3].ParameterName = "@UserCode";
            M[3].SqlDbType = SqlDbType.Int;

            M[4].Value = DTGoodCode;
            M[4].ParameterName = "@dtGoodCode";
            M[4].SqlDbType = SqlDbType.Structured;
            M[4].TypeName = "dbo.ProductID";

            M[5].Value = startdate.TextDate;
            M[5].ParameterName = "@StartDate";
            M[5].SqlDbType = SqlDbType.NVarChar;

            M[6].Value = enddate.TextDate;
            M[6].ParameterName = "@EndDate";
            M[6].SqlDbType = SqlDbType.NVarChar;

            // The text is sent as Int, so its conversion happens at execution. The KeyPress filter
            // keeps the text to digits, but the field can still be empty.
            M[7].Value = txtName.Text;
            M[7].ParameterName = "@LimitAmount";
            M[7].SqlDbType = SqlDbType.Int;

            // The type is the combo position plus one. With cmbType's item order, the first item
            // sends 1 and the fourth sends 4.
            M[8].Value = (cmbType.SelectedIndex+1);
            M[8].ParameterName = "@LimitType";
            M[8].SqlDbType = SqlDbType.Int;


            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_SaleLimitation", M);
            // An @OK of 0 means the procedure refused the data and its message is shown with the
            // form left open; any other value closes the form.
            if (int.Parse(M[1].Value.ToString()) == 0)
            {
                MessageBox.Show(M[2].Value.ToString());
            }
            else
            {
                Close();
            }
        }

        private void txtName_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Only digits 0 to 9 and Backspace are accepted from the keyboard.
            if ((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != '\b')
                e.Handled = true;
        }

        /// <summary>
        /// The checks are skipped when the developer flag is set. Access is refused only when all
        /// five GetPermision calls, with second argument 1 to 5, report no read right for that
        /// code.
        /// </summary>
        private void cmbPGroup_Validating(object sender, CancelEventArgs e)
        {
            if (!Pub1.objConnect.DeveloperFlag)
            {
                if (cmbPGroup.SelectedIndex == 2 || cmbPGroup.SelectedIndex == 3) // دسترسی مشتریان و گروه مشتری
                {
                    if (MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 529).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 529).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 529).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 529).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 529).IsRead == false)
                    {
                        MessageBox.Show("شما دسترسی به مشتریان ندارید");
                        e.Cancel = true;
                        // Clearing the selection after cancelling makes uiButton5 refuse to go on
                        // until an allowed group is picked.
                        cmbPGroup.SelectedIndex = -1;
                    }
                }

                // Each branch resets SelectedIndex to -1 on refusal, so at most one of these index
                // checks can fire per validation.
                if (cmbPGroup.SelectedIndex == 1)// دسترسی ویزیتورها
                {
                    if (MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 530).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 530).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 530).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 530).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 530).IsRead == false)
                    {
                        MessageBox.Show("شما دسترسی به ویزیتورها ندارید");
                        e.Cancel = true;
                        cmbPGroup.SelectedIndex = -1;
                    }
                }

                if (cmbPGroup.SelectedIndex == 0)// دسترسی شعب
                {
                    if (MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 5, 531).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 1, 531).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 2, 531).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 3, 531).IsRead == false &&
                        MainPage.GetPermision(int.Parse(Pub1.MyUserCode), 4, 531).IsRead == false)
                    {
                        MessageBox.Show("شما دسترسی به شعب ندارید");
                        e.Cancel = true;
                        cmbPGroup.SelectedIndex = -1;
                    }
                }
            }
        }
        #region Dispose
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Windows Form Designer generated code
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridPermision_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPermision_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmLimitationGoodSaleEntry));
            Janus.Windows.GridEX.GridEXLayout gridProd_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridPermision = new Janus.Windows.GridEX.GridEX();
            this.cmbPGroup = new System.Windows.Forms.ComboBox();
            this.uiButton5 = new Janus.Windows.EditControls.UIButton();
            this.label5 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.txtName = new Janus.Windows.GridEX.EditControls.EditBox();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridProd = new Janus.Windows.GridEX.GridEX();
            this.cmbType = new System.Windows.Forms.ComboBox();
            this.label3 = new System.Windows.Forms.Label();
            this.radButton2 = new Telerik.WinControls.UI.RadButton();
            this.enddate = new JALNETIXCalendar();
            this.startdate = new JALNETIXCalendar();
            this.radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPermision)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).BeginInit();
            this.radGroupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.gridPermision);
            this.radGroupBox1.Controls.Add(this.cmbPGroup);
            this.radGroupBox1.Controls.Add(this.uiButton5);
            this.radGroupBox1.Controls.Add(this.label5);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "جزئیات";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 167);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(859, 265);
            this.radGroupBox1.TabIndex = 20;
            this.radGroupBox1.Text = "جزئیات";
            this.radGroupBox1.ThemeName = "Breeze";
            // 
            // gridPermision
            // 
            this.gridPermision.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridPermision.AlternatingColors = true;
            this.gridPermision.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridPermision_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridPermision_DesignTimeLayout_Reference_0.Instance");
            gridPermision_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridPermision_DesignTimeLayout_Reference_0});
            gridPermision_DesignTimeLayout.LayoutString = resources.GetString("gridPermision_DesignTimeLayout.LayoutString");
            this.gridPermision.DesignTimeLayout = gridPermision_DesignTimeLayout;
            this.gridPermision.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.gridPermision.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridPermision.GroupByBoxVisible = false;
            this.gridPermision.Location = new System.Drawing.Point(2, 88);
            this.gridPermision.Name = "gridPermision";
            this.gridPermision.Size = new System.Drawing.Size(855, 175);
            this.gridPermision.TabIndex = 22;
            this.gridPermision.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridPermision_LinkClicked);
            // 
            // cmbPGroup
            // 
            this.cmbPGroup.FormattingEnabled = true;
            this.cmbPGroup.Location = new System.Drawing.Point(489, 23);
            this.cmbPGroup.Name = "cmbPGroup";
            this.cmbPGroup.Size = new System.Drawing.Size(282, 35);
            this.cmbPGroup.TabIndex = 15;
            this.cmbPGroup.Validating += new System.ComponentModel.CancelEventHandler(this.cmbPGroup_Validating);
            // 
            // uiButton5
            // 
            this.uiButton5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.uiButton5.Image = global::ZenriRia.Properties.Resources.ok;
            this.uiButton5.Location = new System.Drawing.Point(489, 50);
            this.uiButton5.Name = "uiButton5";
            this.uiButton5.Size = new System.Drawing.Size(282, 32);
            this.uiButton5.TabIndex = 16;
            this.uiButton5.Text = "انتخاب";
            this.uiButton5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010;
            this.uiButton5.Click += new System.EventHandler(this.uiButton5_Click);
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(774, 28);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(66, 27);
            this.label5.TabIndex = 14;
            this.label5.Text = "گروه :";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(774, 53);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(89, 27);
            this.label2.TabIndex = 18;
            this.label2.Text = "تا تاریخ :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(774, 26);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(89, 27);
            this.label1.TabIndex = 17;
            this.label1.Text = "از تاریخ :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(774, 108);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(146, 27);
            this.label4.TabIndex = 22;
            this.label4.Text = "تعداد سهمیه :";
            // 
            // txtName
            // 
            this.txtName.Location = new System.Drawing.Point(489, 105);
            this.txtName.Name = "txtName";
            this.txtName.Size = new System.Drawing.Size(282, 34);
            this.txtName.TabIndex = 21;
            this.txtName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtName_KeyPress);
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox2.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox2.Controls.Add(this.gridProd);
            this.radGroupBox2.Controls.Add(this.cmbType);
            this.radGroupBox2.Controls.Add(this.label3);
            this.radGroupBox2.Controls.Add(this.radButton2);
            this.radGroupBox2.Controls.Add(this.label4);
            this.radGroupBox2.Controls.Add(this.enddate);
            this.radGroupBox2.Controls.Add(this.txtName);
            this.radGroupBox2.Controls.Add(this.label1);
            this.radGroupBox2.Controls.Add(this.label2);
            this.radGroupBox2.Controls.Add(this.startdate);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.FooterText = " ";
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "مشخصات اصلی ";
            this.radGroupBox2.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox2.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(859, 167);
            this.radGroupBox2.TabIndex = 22;
            this.radGroupBox2.Text = "مشخصات اصلی ";
            this.radGroupBox2.ThemeName = "Breeze";
            // 
            // gridProd
            // 
            this.gridProd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridProd.AlternatingColors = true;
            this.gridProd.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridProd_DesignTimeLayout.LayoutString = resources.GetString("gridProd_DesignTimeLayout.LayoutString");
            this.gridProd.DesignTimeLayout = gridProd_DesignTimeLayout;
            this.gridProd.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridProd.GroupByBoxVisible = false;
            this.gridProd.Location = new System.Drawing.Point(2, 20);
            this.gridProd.Name = "gridProd";
            this.gridProd.Size = new System.Drawing.Size(462, 145);
            this.gridProd.TabIndex = 26;
            // 
            // cmbType
            // 
            this.cmbType.FormattingEnabled = true;
            this.cmbType.Items.AddRange(new object[] {
            "سطر فاکتور",
            "روزانه",
            "ماهیانه",
            "سرجمع کل بازه"});
            this.cmbType.Location = new System.Drawing.Point(489, 78);
            this.cmbType.Name = "cmbType";
            this.cmbType.Size = new System.Drawing.Size(282, 35);
            this.cmbType.TabIndex = 25;
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(774, 81);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(115, 27);
            this.label3.TabIndex = 24;
            this.label3.Text = "نوع اعمال :";
            // 
            // radButton2
            // 
            this.radButton2.Image = global::ZenriRia.Properties.Resources.search;
            this.radButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton2.Location = new System.Drawing.Point(489, 132);
            this.radButton2.Name = "radButton2";
            this.radButton2.Size = new System.Drawing.Size(282, 28);
            this.radButton2.TabIndex = 23;
            this.radButton2.Text = "انتخاب کالا";
            this.radButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton2.ThemeName = "Breeze";
            this.radButton2.Click += new System.EventHandler(this.radButton2_Click);
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(489, 50);
            this.enddate.Margin = new System.Windows.Forms.Padding(6, 6, 6, 6);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(282, 20);
            this.enddate.TabIndex = 20;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(489, 23);
            this.startdate.Margin = new System.Windows.Forms.Padding(6, 6, 6, 6);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(282, 20);
            this.startdate.TabIndex = 19;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // radGroupBox3
            // 
            this.radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox3.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox3.Controls.Add(this.radButton7);
            this.radGroupBox3.Controls.Add(this.btnOk);
            this.radGroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox3.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox3.HeaderText = "تایید نهـــــــــــــــــــــــایی";
            this.radGroupBox3.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox3.Location = new System.Drawing.Point(0, 432);
            this.radGroupBox3.Name = "radGroupBox3";
            this.radGroupBox3.Size = new System.Drawing.Size(859, 83);
            this.radGroupBox3.TabIndex = 23;
            this.radGroupBox3.Text = "تایید نهـــــــــــــــــــــــایی";
            this.radGroupBox3.ThemeName = "Breeze";
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(19, 24);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(180, 38);
            this.radButton7.TabIndex = 31;
            this.radButton7.Text = "انصراف";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOk.Image = global::ZenriRia.Properties.Resources.ok;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(207, 24);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(180, 38);
            this.btnOk.TabIndex = 30;
            this.btnOk.Text = "ثبت نهایی";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // FrmLimitationGoodSaleEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(12F, 27F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(859, 515);
            this.ControlBox = false;
            this.Controls.Add(this.radGroupBox1);
            this.Controls.Add(this.radGroupBox3);
            this.Controls.Add(this.radGroupBox2);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmLimitationGoodSaleEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "تعریف سهمیه بندی";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPermision)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            this.radGroupBox2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).EndInit();
            this.radGroupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion
    }
}
