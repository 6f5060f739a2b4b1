namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmShowOrderDetail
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
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmShowOrderDetail));
            Janus.Windows.GridEX.GridEXLayout gridEX1_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridOrder_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridOrder_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridProOrder_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radPageView2 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage4 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radPageView1 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridEX1 = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.lblOkOrderDate = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.lblVisitorName = new System.Windows.Forms.Label();
            this.lblVisitorID = new System.Windows.Forms.Label();
            this.lblCustName = new System.Windows.Forms.Label();
            this.lblCustID = new System.Windows.Forms.Label();
            this.lblDSName = new System.Windows.Forms.Label();
            this.lblDSID = new System.Windows.Forms.Label();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.radPageViewPage3 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radPageView3 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage5 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridOrder = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage6 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridProOrder = new Janus.Windows.GridEX.GridEX();
            this.lblRDBaseNo = new Telerik.WinControls.UI.RadGroupBox();
            this.lblRdNo = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.lblOrderDate = new System.Windows.Forms.Label();
            this.label15 = new System.Windows.Forms.Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView2)).BeginInit();
            this.radPageView2.SuspendLayout();
            this.radPageViewPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).BeginInit();
            this.radPageView1.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            this.radPageViewPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView3)).BeginInit();
            this.radPageView3.SuspendLayout();
            this.radPageViewPage5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridOrder)).BeginInit();
            this.radPageViewPage6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridProOrder)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblRDBaseNo)).BeginInit();
            this.lblRDBaseNo.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            this.SuspendLayout();
            // 
            // radPageView2
            // 
            this.radPageView2.Controls.Add(this.radPageViewPage4);
            this.radPageView2.Controls.Add(this.radPageViewPage3);
            this.radPageView2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radPageView2.ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.IndividualSize;
            this.radPageView2.Location = new System.Drawing.Point(0, 0);
            this.radPageView2.Name = "radPageView2";
            this.radPageView2.SelectedPage = this.radPageViewPage4;
            this.radPageView2.Size = new System.Drawing.Size(1090, 540);
            // 
            // 
            // 
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.radPageView2.GetChildAt(0))).StripButtons = ((Telerik.WinControls.UI.StripViewButtons)(-1));
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.radPageView2.GetChildAt(0))).ItemAlignment = Telerik.WinControls.UI.StripViewItemAlignment.Center;
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.radPageView2.GetChildAt(0))).ItemFitMode = Telerik.WinControls.UI.StripViewItemFitMode.ShrinkAndFill;
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.radPageView2.GetChildAt(0))).StripAlignment = ((Telerik.WinControls.UI.StripViewAlignment)(1));
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.radPageView2.GetChildAt(0))).ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.IndividualSize;
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.radPageView2.GetChildAt(0))).Alignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radPageView2.TabIndex = 4;
            this.radPageView2.Text = "radPageView2";
            this.radPageView2.ThemeName = "Breeze";
            // 
            // radPageViewPage4
            // 
            this.radPageViewPage4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.radPageViewPage4.Controls.Add(this.radPageView1);
            this.radPageViewPage4.Controls.Add(this.radGroupBox1);
            this.radPageViewPage4.Image = global::ZenriRia.Properties.Resources._1434299074_tick_circle_frame;
            this.radPageViewPage4.ItemSize = new System.Drawing.SizeF(28F, 266F);
            this.radPageViewPage4.Location = new System.Drawing.Point(8, 8);
            this.radPageViewPage4.Name = "radPageViewPage4";
            this.radPageViewPage4.Size = new System.Drawing.Size(1047, 524);
            this.radPageViewPage4.Text = "تایید درخواست مشتری";
            // 
            // radPageView1
            // 
            this.radPageView1.Controls.Add(this.radPageViewPage1);
            this.radPageView1.Controls.Add(this.radPageViewPage2);
            this.radPageView1.DefaultPage = this.radPageViewPage1;
            this.radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView1.Location = new System.Drawing.Point(0, 118);
            this.radPageView1.Name = "radPageView1";
            this.radPageView1.SelectedPage = this.radPageViewPage1;
            this.radPageView1.Size = new System.Drawing.Size(1043, 402);
            this.radPageView1.TabIndex = 3;
            this.radPageView1.Text = "radPageView1";
            this.radPageView1.ThemeName = "TelerikMetroBlue";
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.gridBasket);
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(147F, 28F);
            this.radPageViewPage1.Location = new System.Drawing.Point(10, 37);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(1022, 354);
            this.radPageViewPage1.Text = "لیست کالاهای درخواست";
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridBasket_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance")));
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridBasket_DesignTimeLayout_Reference_0});
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(0, 0);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(1022, 354);
            this.gridBasket.TabIndex = 12;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridBasket_LinkClicked);
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.Controls.Add(this.gridEX1);
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(133F, 28F);
            this.radPageViewPage2.Location = new System.Drawing.Point(5, 30);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(1033, 367);
            this.radPageViewPage2.Text = "لیست جوایز و تخفیفات";
            // 
            // gridEX1
            // 
            this.gridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridEX1.AlternatingColors = true;
            this.gridEX1.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridEX1_DesignTimeLayout.LayoutString = resources.GetString("gridEX1_DesignTimeLayout.LayoutString");
            this.gridEX1.DesignTimeLayout = gridEX1_DesignTimeLayout;
            this.gridEX1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridEX1.GroupByBoxVisible = false;
            this.gridEX1.Location = new System.Drawing.Point(0, 0);
            this.gridEX1.Name = "gridEX1";
            this.gridEX1.Size = new System.Drawing.Size(1033, 367);
            this.gridEX1.TabIndex = 13;
            this.gridEX1.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX1.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridEX1_LinkClicked);
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightSkyBlue;
            this.radGroupBox1.Controls.Add(this.lblOkOrderDate);
            this.radGroupBox1.Controls.Add(this.label14);
            this.radGroupBox1.Controls.Add(this.lblVisitorName);
            this.radGroupBox1.Controls.Add(this.lblVisitorID);
            this.radGroupBox1.Controls.Add(this.lblCustName);
            this.radGroupBox1.Controls.Add(this.lblCustID);
            this.radGroupBox1.Controls.Add(this.lblDSName);
            this.radGroupBox1.Controls.Add(this.lblDSID);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "مشخصات  تایید درخواست";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1043, 118);
            this.radGroupBox1.TabIndex = 2;
            this.radGroupBox1.Text = "مشخصات  تایید درخواست";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // lblOkOrderDate
            // 
            this.lblOkOrderDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblOkOrderDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblOkOrderDate.ForeColor = System.Drawing.Color.Black;
            this.lblOkOrderDate.Location = new System.Drawing.Point(292, 26);
            this.lblOkOrderDate.Name = "lblOkOrderDate";
            this.lblOkOrderDate.Size = new System.Drawing.Size(135, 21);
            this.lblOkOrderDate.TabIndex = 37;
            this.lblOkOrderDate.Text = ". . .";
            this.lblOkOrderDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label14
            // 
            this.label14.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label14.AutoSize = true;
            this.label14.ForeColor = System.Drawing.Color.Black;
            this.label14.Location = new System.Drawing.Point(433, 30);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(35, 13);
            this.label14.TabIndex = 36;
            this.label14.Text = "تاریخ :";
            // 
            // lblVisitorName
            // 
            this.lblVisitorName.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblVisitorName.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblVisitorName.ForeColor = System.Drawing.Color.Black;
            this.lblVisitorName.Location = new System.Drawing.Point(490, 85);
            this.lblVisitorName.Name = "lblVisitorName";
            this.lblVisitorName.Size = new System.Drawing.Size(366, 21);
            this.lblVisitorName.TabIndex = 35;
            this.lblVisitorName.Text = ". . .";
            this.lblVisitorName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblVisitorID
            // 
            this.lblVisitorID.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblVisitorID.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblVisitorID.ForeColor = System.Drawing.Color.Black;
            this.lblVisitorID.Location = new System.Drawing.Point(875, 85);
            this.lblVisitorID.Name = "lblVisitorID";
            this.lblVisitorID.Size = new System.Drawing.Size(91, 21);
            this.lblVisitorID.TabIndex = 34;
            this.lblVisitorID.Text = ". . .";
            this.lblVisitorID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblCustName
            // 
            this.lblCustName.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblCustName.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblCustName.ForeColor = System.Drawing.Color.Black;
            this.lblCustName.Location = new System.Drawing.Point(490, 56);
            this.lblCustName.Name = "lblCustName";
            this.lblCustName.Size = new System.Drawing.Size(366, 21);
            this.lblCustName.TabIndex = 33;
            this.lblCustName.Text = ". . .";
            this.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblCustID
            // 
            this.lblCustID.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblCustID.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblCustID.ForeColor = System.Drawing.Color.Black;
            this.lblCustID.Location = new System.Drawing.Point(875, 56);
            this.lblCustID.Name = "lblCustID";
            this.lblCustID.Size = new System.Drawing.Size(91, 21);
            this.lblCustID.TabIndex = 32;
            this.lblCustID.Text = ". . .";
            this.lblCustID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblDSName
            // 
            this.lblDSName.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblDSName.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblDSName.ForeColor = System.Drawing.Color.Black;
            this.lblDSName.Location = new System.Drawing.Point(490, 25);
            this.lblDSName.Name = "lblDSName";
            this.lblDSName.Size = new System.Drawing.Size(366, 21);
            this.lblDSName.TabIndex = 31;
            this.lblDSName.Text = ". . .";
            this.lblDSName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblDSID
            // 
            this.lblDSID.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblDSID.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblDSID.ForeColor = System.Drawing.Color.Black;
            this.lblDSID.Location = new System.Drawing.Point(875, 25);
            this.lblDSID.Name = "lblDSID";
            this.lblDSID.Size = new System.Drawing.Size(91, 21);
            this.lblDSID.TabIndex = 30;
            this.lblDSID.Text = ". . .";
            this.lblDSID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(15, 73);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(215, 37);
            this.radButton7.TabIndex = 29;
            this.radButton7.Text = "خروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(972, 89);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(43, 13);
            this.label2.TabIndex = 7;
            this.label2.Text = "ویزیتور :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(972, 60);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(51, 13);
            this.label1.TabIndex = 6;
            this.label1.Text = "مشتری :";
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(972, 30);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(59, 13);
            this.label3.TabIndex = 5;
            this.label3.Text = "مرکز توزیع :";
            // 
            // radPageViewPage3
            // 
            this.radPageViewPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.radPageViewPage3.Controls.Add(this.radPageView3);
            this.radPageViewPage3.Controls.Add(this.lblRDBaseNo);
            this.radPageViewPage3.Image = global::ZenriRia.Properties.Resources._1434297819_Table_16x16;
            this.radPageViewPage3.ItemSize = new System.Drawing.SizeF(28F, 266F);
            this.radPageViewPage3.Location = new System.Drawing.Point(8, 8);
            this.radPageViewPage3.Name = "radPageViewPage3";
            this.radPageViewPage3.Size = new System.Drawing.Size(1047, 524);
            this.radPageViewPage3.Text = "درخواست مشتری";
            // 
            // radPageView3
            // 
            this.radPageView3.Controls.Add(this.radPageViewPage5);
            this.radPageView3.Controls.Add(this.radPageViewPage6);
            this.radPageView3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView3.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView3.Location = new System.Drawing.Point(0, 118);
            this.radPageView3.Name = "radPageView3";
            this.radPageView3.SelectedPage = this.radPageViewPage5;
            this.radPageView3.Size = new System.Drawing.Size(1043, 402);
            this.radPageView3.TabIndex = 5;
            this.radPageView3.Text = "radPageView3";
            this.radPageView3.ThemeName = "TelerikMetroBlue";
            // 
            // radPageViewPage5
            // 
            this.radPageViewPage5.Controls.Add(this.gridOrder);
            this.radPageViewPage5.Location = new System.Drawing.Point(5, 30);
            this.radPageViewPage5.Name = "radPageViewPage5";
            this.radPageViewPage5.Size = new System.Drawing.Size(1033, 367);
            this.radPageViewPage5.Text = "لیست کالاهای درخواست";
            // 
            // gridOrder
            // 
            this.gridOrder.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridOrder.AlternatingColors = true;
            this.gridOrder.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridOrder_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridOrder_DesignTimeLayout_Reference_0.Instance")));
            gridOrder_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridOrder_DesignTimeLayout_Reference_0});
            gridOrder_DesignTimeLayout.LayoutString = resources.GetString("gridOrder_DesignTimeLayout.LayoutString");
            this.gridOrder.DesignTimeLayout = gridOrder_DesignTimeLayout;
            this.gridOrder.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridOrder.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridOrder.GroupByBoxVisible = false;
            this.gridOrder.Location = new System.Drawing.Point(0, 0);
            this.gridOrder.Name = "gridOrder";
            this.gridOrder.Size = new System.Drawing.Size(1033, 367);
            this.gridOrder.TabIndex = 12;
            this.gridOrder.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radPageViewPage6
            // 
            this.radPageViewPage6.Controls.Add(this.gridProOrder);
            this.radPageViewPage6.Location = new System.Drawing.Point(5, 30);
            this.radPageViewPage6.Name = "radPageViewPage6";
            this.radPageViewPage6.Size = new System.Drawing.Size(1033, 367);
            this.radPageViewPage6.Text = "لیست جوایز و تخفیفات";
            // 
            // gridProOrder
            // 
            this.gridProOrder.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridProOrder.AlternatingColors = true;
            this.gridProOrder.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridProOrder_DesignTimeLayout.LayoutString = resources.GetString("gridProOrder_DesignTimeLayout.LayoutString");
            this.gridProOrder.DesignTimeLayout = gridProOrder_DesignTimeLayout;
            this.gridProOrder.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridProOrder.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridProOrder.GroupByBoxVisible = false;
            this.gridProOrder.Location = new System.Drawing.Point(0, 0);
            this.gridProOrder.Name = "gridProOrder";
            this.gridProOrder.Size = new System.Drawing.Size(1033, 367);
            this.gridProOrder.TabIndex = 13;
            this.gridProOrder.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // lblRDBaseNo
            // 
            this.lblRDBaseNo.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            this.lblRDBaseNo.BackColor = System.Drawing.Color.LightSkyBlue;
            this.lblRDBaseNo.Controls.Add(this.lblRdNo);
            this.lblRDBaseNo.Controls.Add(this.label5);
            this.lblRDBaseNo.Controls.Add(this.lblOrderDate);
            this.lblRDBaseNo.Controls.Add(this.label15);
            this.lblRDBaseNo.Controls.Add(this.radButton1);
            this.lblRDBaseNo.Dock = System.Windows.Forms.DockStyle.Top;
            this.lblRDBaseNo.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.lblRDBaseNo.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.lblRDBaseNo.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.lblRDBaseNo.HeaderText = "مشخصات درخواست";
            this.lblRDBaseNo.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblRDBaseNo.Location = new System.Drawing.Point(0, 0);
            this.lblRDBaseNo.Name = "lblRDBaseNo";
            this.lblRDBaseNo.Size = new System.Drawing.Size(1043, 118);
            this.lblRDBaseNo.TabIndex = 4;
            this.lblRDBaseNo.Text = "مشخصات درخواست";
            this.lblRDBaseNo.ThemeName = "ControlDefault";
            // 
            // lblRdNo
            // 
            this.lblRdNo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblRdNo.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblRdNo.ForeColor = System.Drawing.Color.Black;
            this.lblRdNo.Location = new System.Drawing.Point(782, 73);
            this.lblRdNo.Name = "lblRdNo";
            this.lblRdNo.Size = new System.Drawing.Size(135, 21);
            this.lblRdNo.TabIndex = 41;
            this.lblRdNo.Text = ". . .";
            this.lblRdNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.Font = new System.Drawing.Font("Tahoma", 9F);
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(923, 77);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(101, 14);
            this.label5.TabIndex = 40;
            this.label5.Text = "شماره درخواست :";
            // 
            // lblOrderDate
            // 
            this.lblOrderDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblOrderDate.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.lblOrderDate.ForeColor = System.Drawing.Color.Black;
            this.lblOrderDate.Location = new System.Drawing.Point(782, 35);
            this.lblOrderDate.Name = "lblOrderDate";
            this.lblOrderDate.Size = new System.Drawing.Size(135, 21);
            this.lblOrderDate.TabIndex = 39;
            this.lblOrderDate.Text = ". . .";
            this.lblOrderDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label15
            // 
            this.label15.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label15.AutoSize = true;
            this.label15.Font = new System.Drawing.Font("Tahoma", 9F);
            this.label15.ForeColor = System.Drawing.Color.Black;
            this.label15.Location = new System.Drawing.Point(923, 39);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(37, 14);
            this.label15.TabIndex = 38;
            this.label15.Text = "تاریخ :";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(15, 73);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(215, 37);
            this.radButton1.TabIndex = 29;
            this.radButton1.Text = "خروج";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // FrmShowOrderDetail
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1090, 540);
            this.ControlBox = false;
            this.Controls.Add(this.radPageView2);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmShowOrderDetail";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "مشاهده جزئیات درخواست";
            this.Shown += new System.EventHandler(this.FrmShowOrderDetail_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView2)).EndInit();
            this.radPageView2.ResumeLayout(false);
            this.radPageViewPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).EndInit();
            this.radPageView1.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            this.radPageViewPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView3)).EndInit();
            this.radPageView3.ResumeLayout(false);
            this.radPageViewPage5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridOrder)).EndInit();
            this.radPageViewPage6.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridProOrder)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lblRDBaseNo)).EndInit();
            this.lblRDBaseNo.ResumeLayout(false);
            this.lblRDBaseNo.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label lblVisitorName;
        private System.Windows.Forms.Label lblVisitorID;
        private System.Windows.Forms.Label lblCustName;
        private System.Windows.Forms.Label lblCustID;
        private System.Windows.Forms.Label lblDSName;
        private System.Windows.Forms.Label lblDSID;
        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Janus.Windows.GridEX.GridEX gridEX1;
        private Telerik.WinControls.UI.RadPageView radPageView2;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage4;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage3;
        private Telerik.WinControls.UI.RadPageView radPageView3;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage5;
        private Janus.Windows.GridEX.GridEX gridOrder;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage6;
        private Janus.Windows.GridEX.GridEX gridProOrder;
        private Telerik.WinControls.UI.RadGroupBox lblRDBaseNo;
        private Telerik.WinControls.UI.RadButton radButton1;
        private System.Windows.Forms.Label lblOkOrderDate;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label lblOrderDate;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label lblRdNo;
        private System.Windows.Forms.Label label5;
    }
}
