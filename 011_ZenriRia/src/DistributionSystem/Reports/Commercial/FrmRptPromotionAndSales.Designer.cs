namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    partial class FrmRptPromotionAndSales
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
            Janus.Windows.GridEX.GridEXLayout gridLine_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridLine_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptPromotionAndSales));
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.rdbAll = new System.Windows.Forms.RadioButton();
            this.rdbActive = new System.Windows.Forms.RadioButton();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.ucSupplier = new UCSelector();
            this.ucProd = new UCSelector();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.startdate = new IDMCalendar();
            this.enddate = new IDMCalendar();
            this.gridLine = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridLine)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.rdbAll);
            this.radGroupBox1.Controls.Add(this.rdbActive);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Controls.Add(this.ucSupplier);
            this.radGroupBox1.Controls.Add(this.ucProd);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.Controls.Add(this.label4);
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
            this.radGroupBox1.Size = new System.Drawing.Size(1123, 101);
            this.radGroupBox1.TabIndex = 19;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // rdbAll
            // 
            this.rdbAll.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbAll.AutoSize = true;
            this.rdbAll.Location = new System.Drawing.Point(532, 77);
            this.rdbAll.Name = "rdbAll";
            this.rdbAll.Size = new System.Drawing.Size(84, 17);
            this.rdbAll.TabIndex = 50;
            this.rdbAll.Text = "تمامی کالاها";
            this.rdbAll.UseVisualStyleBackColor = true;
            // 
            // rdbActive
            // 
            this.rdbActive.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbActive.AutoSize = true;
            this.rdbActive.Checked = true;
            this.rdbActive.Location = new System.Drawing.Point(644, 78);
            this.rdbActive.Name = "rdbActive";
            this.rdbActive.Size = new System.Drawing.Size(93, 17);
            this.rdbActive.TabIndex = 49;
            this.rdbActive.TabStop = true;
            this.rdbActive.Text = "کالا های جایزه ";
            this.rdbActive.UseVisualStyleBackColor = true;
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(158, 22);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(145, 49);
            this.radButton1.TabIndex = 48;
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
            this.radButton7.Location = new System.Drawing.Point(6, 22);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(147, 49);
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
            this.btnOk.Location = new System.Drawing.Point(309, 22);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(147, 49);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // ucSupplier
            // 
            this.ucSupplier.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucSupplier.ID = "-1";
            this.ucSupplier.IsGroup = false;
            this.ucSupplier.Location = new System.Drawing.Point(460, 23);
            this.ucSupplier.MultiSelect = false;
            this.ucSupplier.Name = "ucSupplier";
            this.ucSupplier.ShowInfo = false;
            this.ucSupplier.ShowNavigat = false;
            this.ucSupplier.Size = new System.Drawing.Size(278, 22);
            this.ucSupplier.StrWhere = "";
            this.ucSupplier.TabIndex = 33;
            this.ucSupplier.TableName = UCSelector.TableMainName.Supplier;
            this.ucSupplier.txtIDReadOnly = false;
            this.ucSupplier.Value = "";
            // 
            // ucProd
            // 
            this.ucProd.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucProd.ID = "-1";
            this.ucProd.IsGroup = false;
            this.ucProd.Location = new System.Drawing.Point(460, 50);
            this.ucProd.MultiSelect = false;
            this.ucProd.Name = "ucProd";
            this.ucProd.ShowInfo = false;
            this.ucProd.ShowNavigat = false;
            this.ucProd.Size = new System.Drawing.Size(278, 22);
            this.ucProd.StrWhere = "";
            this.ucProd.TabIndex = 32;
            this.ucProd.TableName = UCSelector.TableMainName.Product;
            this.ucProd.txtIDReadOnly = false;
            this.ucProd.Value = "";
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(742, 27);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(65, 13);
            this.label3.TabIndex = 30;
            this.label3.Text = "تامین کننده :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(742, 55);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(29, 13);
            this.label4.TabIndex = 29;
            this.label4.Text = "کالا :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1065, 27);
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
            this.label2.Location = new System.Drawing.Point(1065, 54);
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
            this.startdate.Location = new System.Drawing.Point(815, 23);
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
            this.enddate.Location = new System.Drawing.Point(815, 51);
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
            // gridLine
            // 
            this.gridLine.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridLine.AlternatingColors = true;
            this.gridLine.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            this.gridLine.AlternatingRowFormatStyle.Key = "ConditionID";
            gridLine_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridLine_DesignTimeLayout_Reference_0.Instance");
            gridLine_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridLine_DesignTimeLayout_Reference_0});
            gridLine_DesignTimeLayout.LayoutString = resources.GetString("gridLine_DesignTimeLayout.LayoutString");
            this.gridLine.DesignTimeLayout = gridLine_DesignTimeLayout;
            this.gridLine.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridLine.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridLine.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridLine.GroupByBoxVisible = false;
            this.gridLine.Location = new System.Drawing.Point(0, 101);
            this.gridLine.Name = "gridLine";
            this.gridLine.Size = new System.Drawing.Size(1123, 347);
            this.gridLine.TabIndex = 20;
            this.gridLine.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // FrmRptPromotionAndSales
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1123, 448);
            this.Controls.Add(this.gridLine);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmRptPromotionAndSales";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "گزارش موجودی - جوایز - فروش";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridLine)).EndInit();
            this.ResumeLayout(false);

        }

        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private UCSelector ucSupplier;
        private UCSelector ucProd;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private IDMCalendar startdate;
        private IDMCalendar enddate;
        private System.Windows.Forms.RadioButton rdbAll;
        private System.Windows.Forms.RadioButton rdbActive;
        private Janus.Windows.GridEX.GridEX gridLine;
    }
}
