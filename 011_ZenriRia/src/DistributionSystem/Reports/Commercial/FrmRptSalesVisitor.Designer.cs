namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    partial class FrmRptSalesVisitor
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptSalesVisitor));
            Janus.Windows.GridEX.GridEXLayout gridVisitor_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridVisitor_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridFact_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX2_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridEX2_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridCustomer_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridCustomer_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.startdate = new JALNETIXCalendar();
            this.enddate = new JALNETIXCalendar();
            this.radPageView1 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridVisitor = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radPageView2 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage5 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridFact = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage3 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridEX2 = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage4 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridCustomer = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).BeginInit();
            this.radPageView1.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridVisitor)).BeginInit();
            this.radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView2)).BeginInit();
            this.radPageView2.SuspendLayout();
            this.radPageViewPage5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridFact)).BeginInit();
            this.radPageViewPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX2)).BeginInit();
            this.radPageViewPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCustomer)).BeginInit();
            this.SuspendLayout();
            // 
            // DocReport
            // 
            this.DocReport.Enabled = true;
            this.DocReport.Location = new System.Drawing.Point(514, 401);
            this.DocReport.Name = "DocReport";
            this.DocReport.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("DocReport.OcxState")));
            this.DocReport.Size = new System.Drawing.Size(28, 28);
            this.DocReport.TabIndex = 20;
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1049, 27);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1049, 54);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.startdate);
            this.radGroupBox1.Controls.Add(this.enddate);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1107, 78);
            this.radGroupBox1.TabIndex = 18;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(483, 22);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(143, 48);
            this.radButton1.TabIndex = 46;
            this.radButton1.Text = "خروجی اکسل";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(324, 22);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(145, 49);
            this.radButton7.TabIndex = 35;
            this.radButton7.Text = "خــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOk.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(640, 22);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(145, 49);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(799, 23);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(247, 20);
            this.startdate.TabIndex = 2;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(799, 51);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(247, 20);
            this.enddate.TabIndex = 3;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // radPageView1
            // 
            this.radPageView1.Controls.Add(this.radPageViewPage1);
            this.radPageView1.Controls.Add(this.radPageViewPage2);
            this.radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView1.Location = new System.Drawing.Point(0, 78);
            this.radPageView1.Name = "radPageView1";
            this.radPageView1.SelectedPage = this.radPageViewPage1;
            this.radPageView1.Size = new System.Drawing.Size(1107, 363);
            this.radPageView1.TabIndex = 21;
            this.radPageView1.Text = "radPageView1";
            this.radPageView1.ThemeName = "TelerikMetroBlue";
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.gridVisitor);
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(74F, 24F);
            this.radPageViewPage1.Location = new System.Drawing.Point(5, 30);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(1097, 328);
            this.radPageViewPage1.Text = "فــــــــــروش";
            // 
            // gridVisitor
            // 
            this.gridVisitor.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridVisitor.AlternatingColors = true;
            this.gridVisitor.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.Menu;
            gridVisitor_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridVisitor_DesignTimeLayout_Reference_0.Instance")));
            gridVisitor_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridVisitor_DesignTimeLayout_Reference_0});
            gridVisitor_DesignTimeLayout.LayoutString = resources.GetString("gridVisitor_DesignTimeLayout.LayoutString");
            this.gridVisitor.DesignTimeLayout = gridVisitor_DesignTimeLayout;
            this.gridVisitor.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridVisitor.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridVisitor.FilterRowFormatStyle.BackColor = System.Drawing.Color.Lavender;
            this.gridVisitor.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridVisitor.GroupByBoxVisible = false;
            this.gridVisitor.Location = new System.Drawing.Point(0, 0);
            this.gridVisitor.Name = "gridVisitor";
            this.gridVisitor.Size = new System.Drawing.Size(1097, 328);
            this.gridVisitor.TabIndex = 26;
            this.gridVisitor.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridVisitor.RowDoubleClick += new Janus.Windows.GridEX.RowActionEventHandler(this.gridVisitor_RowDoubleClick);
            this.gridVisitor.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridVisitor_LinkClicked);
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.Controls.Add(this.radPageView2);
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(119F, 24F);
            this.radPageViewPage2.Location = new System.Drawing.Point(10, 37);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(1086, 315);
            this.radPageViewPage2.Text = "تفکیک کالا و مشتری";
            // 
            // radPageView2
            // 
            this.radPageView2.Controls.Add(this.radPageViewPage5);
            this.radPageView2.Controls.Add(this.radPageViewPage3);
            this.radPageView2.Controls.Add(this.radPageViewPage4);
            this.radPageView2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView2.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView2.ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.EqualSize;
            this.radPageView2.Location = new System.Drawing.Point(0, 0);
            this.radPageView2.Name = "radPageView2";
            this.radPageView2.SelectedPage = this.radPageViewPage5;
            this.radPageView2.Size = new System.Drawing.Size(1086, 315);
            this.radPageView2.TabIndex = 5;
            this.radPageView2.Text = "radPageView2";
            this.radPageView2.ThemeName = "TelerikMetroBlue";
            this.radPageView2.ViewMode = Telerik.WinControls.UI.PageViewMode.Outlook;
            // 
            // radPageViewPage5
            // 
            this.radPageViewPage5.Controls.Add(this.gridFact);
            this.radPageViewPage5.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage5.Name = "radPageViewPage5";
            this.radPageViewPage5.Size = new System.Drawing.Size(1076, 142);
            this.radPageViewPage5.Text = "تفکیک فاکـــــــــــــتور";
            // 
            // gridFact
            // 
            this.gridFact.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridFact.AlternatingColors = true;
            this.gridFact.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridFact.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته بندی ستون ها</GroupByBoxInfo></LocalizableData>";
            gridFact_DesignTimeLayout.LayoutString = resources.GetString("gridFact_DesignTimeLayout.LayoutString");
            this.gridFact.DesignTimeLayout = gridFact_DesignTimeLayout;
            this.gridFact.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridFact.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridFact.GroupByBoxVisible = false;
            this.gridFact.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            this.gridFact.Location = new System.Drawing.Point(0, 0);
            this.gridFact.Name = "gridFact";
            this.gridFact.Size = new System.Drawing.Size(1076, 142);
            this.gridFact.TabIndex = 23;
            this.gridFact.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radPageViewPage3
            // 
            this.radPageViewPage3.Controls.Add(this.gridEX2);
            this.radPageViewPage3.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage3.Name = "radPageViewPage3";
            this.radPageViewPage3.Size = new System.Drawing.Size(1076, 146);
            this.radPageViewPage3.Text = "تفکیک کـــــــــــــــــــالا";
            // 
            // gridEX2
            // 
            this.gridEX2.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridEX2.AlternatingColors = true;
            this.gridEX2.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Linen;
            gridEX2_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridEX2_DesignTimeLayout_Reference_0.Instance")));
            gridEX2_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridEX2_DesignTimeLayout_Reference_0});
            gridEX2_DesignTimeLayout.LayoutString = resources.GetString("gridEX2_DesignTimeLayout.LayoutString");
            this.gridEX2.DesignTimeLayout = gridEX2_DesignTimeLayout;
            this.gridEX2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX2.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridEX2.GroupByBoxVisible = false;
            this.gridEX2.Location = new System.Drawing.Point(0, 0);
            this.gridEX2.Name = "gridEX2";
            this.gridEX2.Size = new System.Drawing.Size(1076, 146);
            this.gridEX2.TabIndex = 22;
            this.gridEX2.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radPageViewPage4
            // 
            this.radPageViewPage4.Controls.Add(this.gridCustomer);
            this.radPageViewPage4.Location = new System.Drawing.Point(5, 31);
            this.radPageViewPage4.Name = "radPageViewPage4";
            this.radPageViewPage4.Size = new System.Drawing.Size(1076, 177);
            this.radPageViewPage4.Text = "تفکیک مــــــــــــــــشتری";
            // 
            // gridCustomer
            // 
            this.gridCustomer.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCustomer.AlternatingColors = true;
            this.gridCustomer.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.Menu;
            gridCustomer_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridCustomer_DesignTimeLayout_Reference_0.Instance")));
            gridCustomer_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridCustomer_DesignTimeLayout_Reference_0});
            gridCustomer_DesignTimeLayout.LayoutString = resources.GetString("gridCustomer_DesignTimeLayout.LayoutString");
            this.gridCustomer.DesignTimeLayout = gridCustomer_DesignTimeLayout;
            this.gridCustomer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCustomer.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridCustomer.GroupByBoxVisible = false;
            this.gridCustomer.Location = new System.Drawing.Point(0, 0);
            this.gridCustomer.Name = "gridCustomer";
            this.gridCustomer.Size = new System.Drawing.Size(1076, 177);
            this.gridCustomer.TabIndex = 25;
            this.gridCustomer.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // FrmRptSalesVisitor
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1107, 441);
            this.Controls.Add(this.radPageView1);
            this.Controls.Add(this.DocReport);
            this.Controls.Add(this.radGroupBox1);
            this.Name = "FrmRptSalesVisitor";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "گزارش عملکرد ویزیتورها";
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).EndInit();
            this.radPageView1.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridVisitor)).EndInit();
            this.radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView2)).EndInit();
            this.radPageView2.ResumeLayout(false);
            this.radPageViewPage5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridFact)).EndInit();
            this.radPageViewPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridEX2)).EndInit();
            this.radPageViewPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCustomer)).EndInit();
            this.ResumeLayout(false);
        }

        public AxCrystal.AxCrystalReport DocReport;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme1;
        private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private JALNETIXCalendar startdate;
        private JALNETIXCalendar enddate;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Janus.Windows.GridEX.GridEX gridVisitor;
        private Telerik.WinControls.UI.RadPageView radPageView2;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage3;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage4;
        private Janus.Windows.GridEX.GridEX gridEX2;
        private Janus.Windows.GridEX.GridEX gridCustomer;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage5;
        private Janus.Windows.GridEX.GridEX gridFact;
    }
}
