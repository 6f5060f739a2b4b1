namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmLimitationGoodSaleHeader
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
            Janus.Windows.GridEX.GridEXLayout gridProd_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmLimitationGoodSaleHeader));
            Janus.Windows.GridEX.GridEXLayout gridPcode_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPcode_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.Image");
            Janus.Windows.GridEX.GridEXLayout gridGood_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radMenu1 = new Telerik.WinControls.UI.RadMenu();
            this.radMenuItem1 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem2 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem4 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem5 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem3 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem6 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem9 = new Telerik.WinControls.UI.RadMenuItem();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.startdate = new IDMCalendar();
            this.enddate = new IDMCalendar();
            this.gridProd = new Janus.Windows.GridEX.GridEX();
            this.panel1 = new System.Windows.Forms.Panel();
            this.radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridPcode = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridGood = new Janus.Windows.GridEX.GridEX();
            this.radButton2 = new Telerik.WinControls.UI.RadButton();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).BeginInit();
            this.radGroupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPcode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridGood)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.radButton2);
            this.radGroupBox1.Controls.Add(this.radMenu1);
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
            this.radGroupBox1.Size = new System.Drawing.Size(1073, 111);
            this.radGroupBox1.TabIndex = 16;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // radMenu1
            // 
            this.radMenu1.AutoSize = false;
            this.radMenu1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radMenu1.Items.AddRange(new Telerik.WinControls.RadItem[] {
            this.radMenuItem1,
            this.radMenuItem2,
            this.radMenuItem4,
            this.radMenuItem5,
            this.radMenuItem3,
            this.radMenuItem6,
            this.radMenuItem9});
            this.radMenu1.Location = new System.Drawing.Point(2, 18);
            this.radMenu1.Name = "radMenu1";
            this.radMenu1.Size = new System.Drawing.Size(1069, 30);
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
            this.radMenuItem1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentPadding;
            this.radMenuItem1.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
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
            this.radMenuItem2.Image = global::ZenriRia.Properties.Resources._1434298316_add;
            this.radMenuItem2.Name = "radMenuItem2";
            this.radMenuItem2.Text = "جـــــدید";
            this.radMenuItem2.Click += new System.EventHandler(this.radMenuItem2_Click);
            // 
            // radMenuItem4
            // 
            this.radMenuItem4.AccessibleDescription = "حذف";
            this.radMenuItem4.AccessibleName = "حذف";
            this.radMenuItem4.AutoSize = false;
            this.radMenuItem4.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            this.radMenuItem4.Image = global::ZenriRia.Properties.Resources.db_cancel;
            this.radMenuItem4.Name = "radMenuItem4";
            this.radMenuItem4.Text = "ابطال";
            this.radMenuItem4.Click += new System.EventHandler(this.radMenuItem4_Click);
            // 
            // radMenuItem5
            // 
            this.radMenuItem5.AccessibleDescription = "حذف";
            this.radMenuItem5.AccessibleName = "حذف";
            this.radMenuItem5.Image = global::ZenriRia.Properties.Resources.delete;
            this.radMenuItem5.Name = "radMenuItem5";
            this.radMenuItem5.Text = "حذف";
            this.radMenuItem5.Click += new System.EventHandler(this.radMenuItem5_Click);
            // 
            // radMenuItem3
            // 
            this.radMenuItem3.AccessibleDescription = "فعال کردن";
            this.radMenuItem3.AccessibleName = "فعال کردن";
            this.radMenuItem3.Image = global::ZenriRia.Properties.Resources._1434299074_tick_circle_frame;
            this.radMenuItem3.Name = "radMenuItem3";
            this.radMenuItem3.Text = "فعال کردن";
            this.radMenuItem3.Click += new System.EventHandler(this.radMenuItem3_Click);
            // 
            // radMenuItem6
            // 
            this.radMenuItem6.AccessibleDescription = "خروجی اکسل";
            this.radMenuItem6.AccessibleName = "خروجی اکسل";
            this.radMenuItem6.AutoSize = false;
            this.radMenuItem6.Bounds = new System.Drawing.Rectangle(0, 0, 100, 30);
            this.radMenuItem6.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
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
            this.radMenuItem9.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radMenuItem9.Name = "radMenuItem9";
            this.radMenuItem9.Text = "خروج";
            this.radMenuItem9.Click += new System.EventHandler(this.radMenuItem9_Click);
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1013, 59);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(89, 27);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1013, 86);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(89, 27);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = ZenriRia.CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(763, 55);
            this.startdate.Margin = new System.Windows.Forms.Padding(6);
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
            this.enddate.CalendarType = ZenriRia.CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(763, 83);
            this.enddate.Margin = new System.Windows.Forms.Padding(6);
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
            // gridProd
            // 
            this.gridProd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridProd.AlternatingColors = true;
            this.gridProd.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridProd.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته بن" +
    "دی ستون ها</GroupByBoxInfo></LocalizableData>";
            gridProd_DesignTimeLayout.LayoutString = resources.GetString("gridProd_DesignTimeLayout.LayoutString");
            this.gridProd.DesignTimeLayout = gridProd_DesignTimeLayout;
            this.gridProd.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridProd.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridProd.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.gridProd.Location = new System.Drawing.Point(437, 111);
            this.gridProd.Name = "gridProd";
            this.gridProd.Size = new System.Drawing.Size(636, 332);
            this.gridProd.TabIndex = 17;
            this.gridProd.CurrentCellChanged += new System.EventHandler(this.gridProd_CurrentCellChanged);
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.radGroupBox3);
            this.panel1.Controls.Add(this.radGroupBox2);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Left;
            this.panel1.Location = new System.Drawing.Point(0, 111);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(437, 332);
            this.panel1.TabIndex = 18;
            // 
            // radGroupBox3
            // 
            this.radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox3.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox3.Controls.Add(this.gridPcode);
            this.radGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox3.HeaderText = "لیست جزئیات";
            this.radGroupBox3.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox3.Location = new System.Drawing.Point(0, 168);
            this.radGroupBox3.Name = "radGroupBox3";
            this.radGroupBox3.Size = new System.Drawing.Size(437, 164);
            this.radGroupBox3.TabIndex = 21;
            this.radGroupBox3.Text = "لیست جزئیات";
            this.radGroupBox3.ThemeName = "Breeze";
            // 
            // gridPcode
            // 
            this.gridPcode.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridPcode.AlternatingColors = true;
            this.gridPcode.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Honeydew;
            gridPcode_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridPcode_DesignTimeLayout_Reference_0.Instance");
            gridPcode_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridPcode_DesignTimeLayout_Reference_0});
            gridPcode_DesignTimeLayout.LayoutString = resources.GetString("gridPcode_DesignTimeLayout.LayoutString");
            this.gridPcode.DesignTimeLayout = gridPcode_DesignTimeLayout;
            this.gridPcode.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPcode.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridPcode.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridPcode.GroupByBoxVisible = false;
            this.gridPcode.Location = new System.Drawing.Point(2, 18);
            this.gridPcode.Name = "gridPcode";
            this.gridPcode.Size = new System.Drawing.Size(433, 144);
            this.gridPcode.TabIndex = 24;
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox2.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox2.Controls.Add(this.gridGood);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "لیست کالا";
            this.radGroupBox2.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox2.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(437, 168);
            this.radGroupBox2.TabIndex = 20;
            this.radGroupBox2.Text = "لیست کالا";
            this.radGroupBox2.ThemeName = "Breeze";
            // 
            // gridGood
            // 
            this.gridGood.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridGood.AlternatingColors = true;
            this.gridGood.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridGood_DesignTimeLayout.LayoutString = resources.GetString("gridGood_DesignTimeLayout.LayoutString");
            this.gridGood.DesignTimeLayout = gridGood_DesignTimeLayout;
            this.gridGood.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridGood.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridGood.GroupByBoxVisible = false;
            this.gridGood.Location = new System.Drawing.Point(2, 18);
            this.gridGood.Name = "gridGood";
            this.gridGood.Size = new System.Drawing.Size(433, 148);
            this.gridGood.TabIndex = 27;
            // 
            // radButton2
            // 
            this.radButton2.Image = global::ZenriRia.Properties.Resources.filter_2;
            this.radButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton2.Location = new System.Drawing.Point(12, 75);
            this.radButton2.Name = "radButton2";
            this.radButton2.Size = new System.Drawing.Size(174, 28);
            this.radButton2.TabIndex = 37;
            this.radButton2.Text = "فیلتر کالا";
            this.radButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton2.ThemeName = "Breeze";
            this.radButton2.Click += new System.EventHandler(this.radButton2_Click);
            // 
            // radButton1
            // 
            this.radButton1.Image = global::ZenriRia.Properties.Resources.filter;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(192, 75);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(174, 28);
            this.radButton1.TabIndex = 38;
            this.radButton1.Text = "حذف فیلتر کالا";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // FrmLimitationGoodSaleHeader
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(12F, 27F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1073, 443);
            this.Controls.Add(this.gridProd);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmLimitationGoodSaleHeader";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "سهمیه بندی کالا";
            this.Load += new System.EventHandler(this.FrmLimitationGoodSaleHeader_Load);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).EndInit();
            this.radGroupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridPcode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridGood)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Data.DataTable DTGoodCode;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem2;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem4;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem6;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem9;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private IDMCalendar startdate;
        private IDMCalendar enddate;
        private Telerik.WinControls.UI.RadMenu radMenu1;
        private Janus.Windows.GridEX.GridEX gridProd;
        private System.Windows.Forms.Panel panel1;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Janus.Windows.GridEX.GridEX gridPcode;
        private Janus.Windows.GridEX.GridEX gridGood;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem3;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem5;
        private Telerik.WinControls.UI.RadButton radButton2;
        private Telerik.WinControls.UI.RadButton radButton1;
    }
}
