namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    partial class FrmRptSalesAndStockOnInvCode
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptSalesAndStockOnInvCode));
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.startdate = new JALNETIXCalendar();
            this.enddate = new JALNETIXCalendar();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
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
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(325, 23);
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
            this.btnOk.Location = new System.Drawing.Point(641, 23);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(145, 49);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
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
            this.gridBasket.Location = new System.Drawing.Point(0, 78);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(1107, 363);
            this.gridBasket.TabIndex = 21;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.RowDoubleClick += new Janus.Windows.GridEX.RowActionEventHandler(this.gridBasket_RowDoubleClick);
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(482, 23);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(148, 49);
            this.radButton1.TabIndex = 46;
            this.radButton1.Text = "خروجی اکسل";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // FrmRptSalesAndStockOnInvCode
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1107, 441);
            this.Controls.Add(this.gridBasket);
            this.Controls.Add(this.DocReport);
            this.Controls.Add(this.radGroupBox1);
            this.Name = "FrmRptSalesAndStockOnInvCode";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "گزارش فروش و موجودی در سطح مراکز و کالا";
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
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
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadButton radButton1;
    }
}
