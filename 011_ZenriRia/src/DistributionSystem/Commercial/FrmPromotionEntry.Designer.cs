namespace ZenriRia.DistributionSystem.Commercial
{
    partial class FrmPromotionEntry
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPromotionEntry));
            Janus.Windows.GridEX.GridEXLayout gridPrize_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPrize_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.Image");
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.Image");
            Janus.Windows.GridEX.GridEXLayout gridCondition_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridPermision_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPermision_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.Image");
            this.uiGroupBox1 = new Janus.Windows.EditControls.UIGroupBox();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.label4 = new System.Windows.Forms.Label();
            this.txtName = new Janus.Windows.GridEX.EditControls.EditBox();
            this.UCSupplier = new ZenriRia.UCSelector();
            this.label3 = new System.Windows.Forms.Label();
            this.enddate = new ZenriRia.JALNETIXCalendar();
            this.startdate = new ZenriRia.JALNETIXCalendar();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.grpCondition = new Janus.Windows.EditControls.UIGroupBox();
            this.radPageView1 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridPrize = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip2 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.toolStripMenuItemNewGoodCode = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItemDelGoodCode = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.label6 = new System.Windows.Forms.Label();
            this.btnProdSearch = new Telerik.WinControls.UI.RadButton();
            this.txtProdSearch = new Janus.Windows.GridEX.EditControls.EditBox();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridCondition = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.btnStepNew = new System.Windows.Forms.ToolStripMenuItem();
            this.btnStepSelective = new System.Windows.Forms.ToolStripMenuItem();
            this.btnStepDisable = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.menuCopy = new System.Windows.Forms.ToolStripMenuItem();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.btnDelete = new Telerik.WinControls.UI.RadButton();
            this.btnNew = new Telerik.WinControls.UI.RadButton();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridPermision = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox4 = new Telerik.WinControls.UI.RadGroupBox();
            this.cmbPGroup = new System.Windows.Forms.ComboBox();
            this.label5 = new System.Windows.Forms.Label();
            this.uiButton5 = new Janus.Windows.EditControls.UIButton();
            this.telerikMetroBlueTheme1 = new Telerik.WinControls.Themes.TelerikMetroBlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            ((System.ComponentModel.ISupportInitialize)(this.uiGroupBox1)).BeginInit();
            this.uiGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpCondition)).BeginInit();
            this.grpCondition.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).BeginInit();
            this.radPageView1.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).BeginInit();
            this.radGroupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.contextMenuStrip2.SuspendLayout();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnProdSearch)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCondition)).BeginInit();
            this.contextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnDelete)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnNew)).BeginInit();
            this.radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPermision)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox4)).BeginInit();
            this.radGroupBox4.SuspendLayout();
            this.SuspendLayout();
            // 
            // uiGroupBox1
            // 
            this.uiGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.uiGroupBox1.Controls.Add(this.radButton7);
            this.uiGroupBox1.Controls.Add(this.btnOk);
            this.uiGroupBox1.Controls.Add(this.label4);
            this.uiGroupBox1.Controls.Add(this.txtName);
            this.uiGroupBox1.Controls.Add(this.UCSupplier);
            this.uiGroupBox1.Controls.Add(this.label3);
            this.uiGroupBox1.Controls.Add(this.enddate);
            this.uiGroupBox1.Controls.Add(this.startdate);
            this.uiGroupBox1.Controls.Add(this.label2);
            this.uiGroupBox1.Controls.Add(this.label1);
            this.uiGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.uiGroupBox1.ForeColor = System.Drawing.Color.Black;
            this.uiGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.uiGroupBox1.Name = "uiGroupBox1";
            this.uiGroupBox1.Size = new System.Drawing.Size(1362, 71);
            this.uiGroupBox1.TabIndex = 0;
            this.uiGroupBox1.Text = "مشخصات جایزه";
            this.uiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.WinXP;
            // 
            // radButton7
            // 
            this.radButton7.Image = ((System.Drawing.Image)(resources.GetObject("radButton7.Image")));
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(29, 24);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(145, 34);
            this.radButton7.TabIndex = 24;
            this.radButton7.Text = "خروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "ControlDefault";
            this.radButton7.Click += new System.EventHandler(this.uiButton2_Click);
            // 
            // btnOk
            // 
            this.btnOk.Image = ((System.Drawing.Image)(resources.GetObject("btnOk.Image")));
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(184, 24);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(145, 34);
            this.btnOk.TabIndex = 23;
            this.btnOk.Text = "تایید";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.uiButton1_Click);
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(929, 47);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(27, 13);
            this.label4.TabIndex = 10;
            this.label4.Text = "نام :";
            // 
            // txtName
            // 
            this.txtName.Location = new System.Drawing.Point(353, 44);
            this.txtName.Name = "txtName";
            this.txtName.Size = new System.Drawing.Size(541, 21);
            this.txtName.TabIndex = 9;
            // 
            // UCSupplier
            // 
            this.UCSupplier.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.UCSupplier.ID = "-1";
            this.UCSupplier.IsContinuGoodCode = false;
            this.UCSupplier.IsGroup = false;
            this.UCSupplier.Location = new System.Drawing.Point(353, 13);
            this.UCSupplier.MultiSelect = false;
            this.UCSupplier.Name = "UCSupplier";
            this.UCSupplier.ShowInfo = false;
            this.UCSupplier.ShowNavigat = false;
            this.UCSupplier.Size = new System.Drawing.Size(565, 22);
            this.UCSupplier.StrWhere = "";
            this.UCSupplier.TabIndex = 6;
            this.UCSupplier.TableName = ZenriRia.UCSelector.TableMainName.Supplier;
            this.UCSupplier.txtIDReadOnly = false;
            this.UCSupplier.Value = "";
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(929, 17);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(65, 13);
            this.label3.TabIndex = 4;
            this.label3.Text = "تامین کننده :";
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = ZenriRia.CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(1011, 45);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(269, 20);
            this.enddate.TabIndex = 3;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = ZenriRia.CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(1011, 15);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(269, 20);
            this.startdate.TabIndex = 2;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1282, 48);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1282, 19);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // grpCondition
            // 
            this.grpCondition.BackColor = System.Drawing.Color.SteelBlue;
            this.grpCondition.Controls.Add(this.radPageView1);
            this.grpCondition.Dock = System.Windows.Forms.DockStyle.Fill;
            this.grpCondition.ForeColor = System.Drawing.Color.DarkRed;
            this.grpCondition.Location = new System.Drawing.Point(0, 71);
            this.grpCondition.Name = "grpCondition";
            this.grpCondition.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.grpCondition.Size = new System.Drawing.Size(1362, 519);
            this.grpCondition.TabIndex = 1;
            this.grpCondition.Text = "مشخصات جایزه";
            this.grpCondition.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.WinXP;
            // 
            // radPageView1
            // 
            this.radPageView1.Controls.Add(this.radPageViewPage1);
            this.radPageView1.Controls.Add(this.radPageViewPage2);
            this.radPageView1.DefaultPage = this.radPageViewPage1;
            this.radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radPageView1.Location = new System.Drawing.Point(3, 17);
            this.radPageView1.Name = "radPageView1";
            this.radPageView1.SelectedPage = this.radPageViewPage1;
            this.radPageView1.Size = new System.Drawing.Size(1356, 499);
            this.radPageView1.TabIndex = 3;
            this.radPageView1.Text = "تعریف شروط ";
            this.radPageView1.ThemeName = "Breeze";
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.radGroupBox3);
            this.radPageViewPage1.Controls.Add(this.radGroupBox2);
            this.radPageViewPage1.Controls.Add(this.radGroupBox1);
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(75F, 27F);
            this.radPageViewPage1.Location = new System.Drawing.Point(8, 34);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(1340, 457);
            this.radPageViewPage1.Text = "تعریف شروط ";
            // 
            // radGroupBox3
            // 
            this.radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox3.Controls.Add(this.gridPrize);
            this.radGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox3.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox3.HeaderText = "جایزه اعطایی";
            this.radGroupBox3.Location = new System.Drawing.Point(0, 135);
            this.radGroupBox3.Name = "radGroupBox3";
            this.radGroupBox3.Size = new System.Drawing.Size(774, 322);
            this.radGroupBox3.TabIndex = 8;
            this.radGroupBox3.Text = "جایزه اعطایی";
            this.radGroupBox3.ThemeName = "Breeze";
            // 
            // gridPrize
            // 
            this.gridPrize.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridPrize.AlternatingColors = true;
            this.gridPrize.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridPrize_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridPrize_DesignTimeLayout_Reference_0.Instance");
            gridPrize_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridPrize_DesignTimeLayout_Reference_0});
            gridPrize_DesignTimeLayout.LayoutString = resources.GetString("gridPrize_DesignTimeLayout.LayoutString");
            this.gridPrize.DesignTimeLayout = gridPrize_DesignTimeLayout;
            this.gridPrize.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPrize.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridPrize.GroupByBoxVisible = false;
            this.gridPrize.Location = new System.Drawing.Point(2, 18);
            this.gridPrize.Name = "gridPrize";
            this.gridPrize.Size = new System.Drawing.Size(770, 302);
            this.gridPrize.TabIndex = 13;
            this.gridPrize.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.gridPrize.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridPrize_LinkClicked);
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox2.Controls.Add(this.gridBasket);
            this.radGroupBox2.Controls.Add(this.groupBox1);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "کالاهای مشمول شرط";
            this.radGroupBox2.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(774, 135);
            this.radGroupBox2.TabIndex = 7;
            this.radGroupBox2.Text = "کالاهای مشمول شرط";
            this.radGroupBox2.ThemeName = "Breeze";
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridBasket.ContextMenuStrip = this.contextMenuStrip2;
            gridBasket_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance");
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridBasket_DesignTimeLayout_Reference_0});
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(235, 18);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(537, 115);
            this.gridBasket.TabIndex = 12;
            this.gridBasket.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.gridBasket.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridBasket_LinkClicked);
            // 
            // contextMenuStrip2
            // 
            this.contextMenuStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripMenuItemNewGoodCode,
            this.toolStripMenuItemDelGoodCode,
            this.toolStripSeparator1});
            this.contextMenuStrip2.Name = "contextMenuStrip1";
            this.contextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip2.Size = new System.Drawing.Size(103, 54);
            // 
            // toolStripMenuItemNewGoodCode
            // 
            this.toolStripMenuItemNewGoodCode.Font = new System.Drawing.Font("Tahoma", 9F);
            this.toolStripMenuItemNewGoodCode.Image = ((System.Drawing.Image)(resources.GetObject("toolStripMenuItemNewGoodCode.Image")));
            this.toolStripMenuItemNewGoodCode.Name = "toolStripMenuItemNewGoodCode";
            this.toolStripMenuItemNewGoodCode.Size = new System.Drawing.Size(102, 22);
            this.toolStripMenuItemNewGoodCode.Text = "اضافه";
            this.toolStripMenuItemNewGoodCode.Click += new System.EventHandler(this.toolStripMenuItemNewGoodCode_Click);
            // 
            // toolStripMenuItemDelGoodCode
            // 
            this.toolStripMenuItemDelGoodCode.Image = ((System.Drawing.Image)(resources.GetObject("toolStripMenuItemDelGoodCode.Image")));
            this.toolStripMenuItemDelGoodCode.Name = "toolStripMenuItemDelGoodCode";
            this.toolStripMenuItemDelGoodCode.Size = new System.Drawing.Size(102, 22);
            this.toolStripMenuItemDelGoodCode.Text = "حذف";
            this.toolStripMenuItemDelGoodCode.Click += new System.EventHandler(this.toolStripMenuItemDelGoodCode_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(99, 6);
            // 
            // groupBox1
            // 
            this.groupBox1.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.groupBox1.Controls.Add(this.label6);
            this.groupBox1.Controls.Add(this.btnProdSearch);
            this.groupBox1.Controls.Add(this.txtProdSearch);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Left;
            this.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.groupBox1.Location = new System.Drawing.Point(2, 18);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(233, 115);
            this.groupBox1.TabIndex = 13;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "جستجوی کالا";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(168, 36);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(46, 13);
            this.label6.TabIndex = 25;
            this.label6.Text = "کد کالا :";
            // 
            // btnProdSearch
            // 
            this.btnProdSearch.Image = ((System.Drawing.Image)(resources.GetObject("btnProdSearch.Image")));
            this.btnProdSearch.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnProdSearch.Location = new System.Drawing.Point(14, 63);
            this.btnProdSearch.Name = "btnProdSearch";
            this.btnProdSearch.Size = new System.Drawing.Size(194, 34);
            this.btnProdSearch.TabIndex = 24;
            this.btnProdSearch.Text = "جستجو";
            this.btnProdSearch.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnProdSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnProdSearch.ThemeName = "ControlDefault";
            this.btnProdSearch.Click += new System.EventHandler(this.btnProdSearch_Click);
            // 
            // txtProdSearch
            // 
            this.txtProdSearch.Location = new System.Drawing.Point(14, 31);
            this.txtProdSearch.Name = "txtProdSearch";
            this.txtProdSearch.Size = new System.Drawing.Size(149, 21);
            this.txtProdSearch.TabIndex = 10;
            this.txtProdSearch.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtProdSearch_KeyDown);
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.gridCondition);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.btnDelete);
            this.radGroupBox1.Controls.Add(this.btnNew);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Right;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "شروط دریافت جایزه";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(774, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(566, 457);
            this.radGroupBox1.TabIndex = 6;
            this.radGroupBox1.Text = "شروط دریافت جایزه";
            this.radGroupBox1.ThemeName = "Breeze";
            // 
            // gridCondition
            // 
            this.gridCondition.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCondition.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gridCondition.ContextMenuStrip = this.contextMenuStrip1;
            gridCondition_DesignTimeLayout.LayoutString = resources.GetString("gridCondition_DesignTimeLayout.LayoutString");
            this.gridCondition.DesignTimeLayout = gridCondition_DesignTimeLayout;
            this.gridCondition.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.gridCondition.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridCondition.GroupByBoxVisible = false;
            this.gridCondition.KeepRowSettings = true;
            this.gridCondition.Location = new System.Drawing.Point(2, 71);
            this.gridCondition.Name = "gridCondition";
            this.gridCondition.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelectionWithCheckBox;
            this.gridCondition.Size = new System.Drawing.Size(562, 384);
            this.gridCondition.TabIndex = 22;
            this.gridCondition.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridCondition_LoadingRow);
            this.gridCondition.CurrentCellChanged += new System.EventHandler(this.gridCondition_CurrentCellChanged);
            // 
            // contextMenuStrip1
            // 
            this.contextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btnStepNew,
            this.btnStepSelective,
            this.btnStepDisable,
            this.toolStripSeparator2,
            this.menuCopy});
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip1.Size = new System.Drawing.Size(171, 98);
            // 
            // btnStepNew
            // 
            this.btnStepNew.Font = new System.Drawing.Font("Tahoma", 9F);
            this.btnStepNew.Image = ((System.Drawing.Image)(resources.GetObject("btnStepNew.Image")));
            this.btnStepNew.Name = "btnStepNew";
            this.btnStepNew.Size = new System.Drawing.Size(170, 22);
            this.btnStepNew.Text = "ایجاد پله جدید";
            this.btnStepNew.Click += new System.EventHandler(this.btnStepNew_Click);
            // 
            // btnStepSelective
            // 
            this.btnStepSelective.Image = ((System.Drawing.Image)(resources.GetObject("btnStepSelective.Image")));
            this.btnStepSelective.Name = "btnStepSelective";
            this.btnStepSelective.Size = new System.Drawing.Size(170, 22);
            this.btnStepSelective.Text = "ایجاد پله انتخابی";
            this.btnStepSelective.Click += new System.EventHandler(this.btnStepSelective_Click);
            // 
            // btnStepDisable
            // 
            this.btnStepDisable.Image = ((System.Drawing.Image)(resources.GetObject("btnStepDisable.Image")));
            this.btnStepDisable.Name = "btnStepDisable";
            this.btnStepDisable.Size = new System.Drawing.Size(170, 22);
            this.btnStepDisable.Text = "غیر فعال کردن شرط";
            this.btnStepDisable.Click += new System.EventHandler(this.btnStepDisable_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(167, 6);
            // 
            // menuCopy
            // 
            this.menuCopy.Image = ((System.Drawing.Image)(resources.GetObject("menuCopy.Image")));
            this.menuCopy.Name = "menuCopy";
            this.menuCopy.Size = new System.Drawing.Size(170, 22);
            this.menuCopy.Text = "کپی شرط";
            this.menuCopy.Click += new System.EventHandler(this.menuCopy_Click);
            // 
            // radButton1
            // 
            this.radButton1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radButton1.Image = ((System.Drawing.Image)(resources.GetObject("radButton1.Image")));
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(220, 25);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(146, 35);
            this.radButton1.TabIndex = 21;
            this.radButton1.Text = "جدید (خطی ساده)";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.btnDelete.Image = ((System.Drawing.Image)(resources.GetObject("btnDelete.Image")));
            this.btnDelete.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnDelete.Location = new System.Drawing.Point(20, 25);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ShowItemToolTips = false;
            this.btnDelete.Size = new System.Drawing.Size(146, 35);
            this.btnDelete.TabIndex = 20;
            this.btnDelete.Text = "حذف";
            this.btnDelete.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnDelete.ThemeName = "Breeze";
            this.btnDelete.Click += new System.EventHandler(this.uiButton5_Click);
            // 
            // btnNew
            // 
            this.btnNew.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.btnNew.Image = ((System.Drawing.Image)(resources.GetObject("btnNew.Image")));
            this.btnNew.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnNew.Location = new System.Drawing.Point(412, 25);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(146, 35);
            this.btnNew.TabIndex = 16;
            this.btnNew.Text = "جدید";
            this.btnNew.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnNew.ThemeName = "Breeze";
            this.btnNew.Click += new System.EventHandler(this.uiButton3_Click);
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.Controls.Add(this.gridPermision);
            this.radPageViewPage2.Controls.Add(this.radGroupBox4);
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(116F, 27F);
            this.radPageViewPage2.Location = new System.Drawing.Point(8, 34);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(1340, 457);
            this.radPageViewPage2.Text = "تعیین محدودیت جایزه";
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
            this.gridPermision.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPermision.GroupByBoxVisible = false;
            this.gridPermision.Location = new System.Drawing.Point(0, 0);
            this.gridPermision.Name = "gridPermision";
            this.gridPermision.Size = new System.Drawing.Size(965, 457);
            this.gridPermision.TabIndex = 14;
            this.gridPermision.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridPermision_LinkClicked);
            // 
            // radGroupBox4
            // 
            this.radGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox4.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.radGroupBox4.Controls.Add(this.cmbPGroup);
            this.radGroupBox4.Controls.Add(this.label5);
            this.radGroupBox4.Controls.Add(this.uiButton5);
            this.radGroupBox4.Dock = System.Windows.Forms.DockStyle.Right;
            this.radGroupBox4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox4.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox4.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox4.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox4.HeaderText = "مشخصات درخواست";
            this.radGroupBox4.Location = new System.Drawing.Point(965, 0);
            this.radGroupBox4.Name = "radGroupBox4";
            this.radGroupBox4.Size = new System.Drawing.Size(375, 457);
            this.radGroupBox4.TabIndex = 15;
            this.radGroupBox4.Text = "مشخصات درخواست";
            this.radGroupBox4.ThemeName = "ControlDefault";
            // 
            // cmbPGroup
            // 
            this.cmbPGroup.FormattingEnabled = true;
            this.cmbPGroup.Location = new System.Drawing.Point(19, 32);
            this.cmbPGroup.Name = "cmbPGroup";
            this.cmbPGroup.Size = new System.Drawing.Size(301, 21);
            this.cmbPGroup.TabIndex = 12;
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(328, 35);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(34, 13);
            this.label5.TabIndex = 7;
            this.label5.Text = "گروه :";
            // 
            // uiButton5
            // 
            this.uiButton5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.uiButton5.Image = ((System.Drawing.Image)(resources.GetObject("uiButton5.Image")));
            this.uiButton5.Location = new System.Drawing.Point(19, 64);
            this.uiButton5.Name = "uiButton5";
            this.uiButton5.Size = new System.Drawing.Size(301, 32);
            this.uiButton5.TabIndex = 13;
            this.uiButton5.Text = "انتخاب";
            this.uiButton5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003;
            this.uiButton5.Click += new System.EventHandler(this.uiButton5_Click_1);
            // 
            // FrmPromotionEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.ClientSize = new System.Drawing.Size(1362, 590);
            this.ControlBox = false;
            this.Controls.Add(this.grpCondition);
            this.Controls.Add(this.uiGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmPromotionEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "تعریف جوایز و تخفیفات";
            ((System.ComponentModel.ISupportInitialize)(this.uiGroupBox1)).EndInit();
            this.uiGroupBox1.ResumeLayout(false);
            this.uiGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpCondition)).EndInit();
            this.grpCondition.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).EndInit();
            this.radPageView1.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).EndInit();
            this.radGroupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.contextMenuStrip2.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnProdSearch)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCondition)).EndInit();
            this.contextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnDelete)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnNew)).EndInit();
            this.radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridPermision)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox4)).EndInit();
            this.radGroupBox4.ResumeLayout(false);
            this.radGroupBox4.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private Janus.Windows.EditControls.UIGroupBox uiGroupBox1;
        private System.Windows.Forms.Label label3;
        private JALNETIXCalendar enddate;
        private JALNETIXCalendar startdate;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private Janus.Windows.EditControls.UIGroupBox grpCondition;
        private UCSelector UCSupplier;
        private System.Windows.Forms.Label label4;
        private Janus.Windows.GridEX.EditControls.EditBox txtName;
        private System.Windows.Forms.ToolStripMenuItem btnStepNew;
        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Janus.Windows.GridEX.GridEX gridPrize;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Janus.Windows.GridEX.GridEX gridPermision;
        private Janus.Windows.EditControls.UIButton uiButton5;
        private System.Windows.Forms.ComboBox cmbPGroup;
        private System.Windows.Forms.Label label5;
        private Telerik.WinControls.Themes.TelerikMetroBlueTheme telerikMetroBlueTheme1;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox4;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private Telerik.WinControls.UI.RadButton btnNew;
        private Telerik.WinControls.UI.RadButton btnDelete;
        private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        private System.Windows.Forms.ToolStripMenuItem btnStepSelective;
        private Telerik.WinControls.UI.RadButton radButton1;
        private System.Windows.Forms.ToolStripMenuItem btnStepDisable;
        private System.Windows.Forms.GroupBox groupBox1;
        private Janus.Windows.GridEX.EditControls.EditBox txtProdSearch;
        private Telerik.WinControls.UI.RadButton btnProdSearch;
        private System.Windows.Forms.Label label6;
        public System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
        public System.Windows.Forms.ContextMenuStrip contextMenuStrip2;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItemNewGoodCode;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItemDelGoodCode;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
        private System.Windows.Forms.ToolStripMenuItem menuCopy;
        private Janus.Windows.GridEX.GridEX gridCondition;

    }
}
