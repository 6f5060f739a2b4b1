namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmProhibitGoodRetHeader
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
            Janus.Windows.GridEX.GridEXLayout gridProd_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmProhibitGoodRetHeader));
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radMenu1 = new Telerik.WinControls.UI.RadMenu();
            this.radMenuItem1 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem2 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem4 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem6 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem9 = new Telerik.WinControls.UI.RadMenuItem();
            this.ucCustomer = new ZenriRia.UCSelector();
            this.ucDS = new ZenriRia.UCSelector();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.startdate = new IDMCalendar();
            this.enddate = new IDMCalendar();
            this.gridProd = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip2 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.enuEbtaleHame = new System.Windows.Forms.ToolStripMenuItem();
            this.enuEbtaleHameRet = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
            this.contextMenuStrip2.SuspendLayout();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radMenu1);
            this.radGroupBox1.Controls.Add(this.ucCustomer);
            this.radGroupBox1.Controls.Add(this.ucDS);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Controls.Add(this.label5);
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
            this.radGroupBox1.Size = new System.Drawing.Size(914, 111);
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
            this.radMenuItem6,
            this.radMenuItem9});
            this.radMenu1.Location = new System.Drawing.Point(2, 18);
            this.radMenu1.Name = "radMenu1";
            this.radMenu1.Size = new System.Drawing.Size(910, 30);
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
            this.radMenuItem4.Image = global::ZenriRia.Properties.Resources.delete;
            this.radMenuItem4.Name = "radMenuItem4";
            this.radMenuItem4.Text = "ابطال";
            this.radMenuItem4.Click += new System.EventHandler(this.radMenuItem4_Click);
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
            // ucCustomer
            // 
            this.ucCustomer.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucCustomer.ID = "-1";
            this.ucCustomer.IsContinuGoodCode = false;
            this.ucCustomer.IsGroup = false;
            this.ucCustomer.Location = new System.Drawing.Point(257, 82);
            this.ucCustomer.Margin = new System.Windows.Forms.Padding(6);
            this.ucCustomer.MultiSelect = false;
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.ShowInfo = false;
            this.ucCustomer.ShowNavigat = true;
            this.ucCustomer.Size = new System.Drawing.Size(278, 22);
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TabIndex = 32;
            this.ucCustomer.TableName = ZenriRia.UCSelector.TableMainName.Customer;
            this.ucCustomer.txtIDReadOnly = false;
            this.ucCustomer.Value = "";
            // 
            // ucDS
            // 
            this.ucDS.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucDS.ID = "-1";
            this.ucDS.IsContinuGoodCode = false;
            this.ucDS.IsGroup = false;
            this.ucDS.Location = new System.Drawing.Point(257, 54);
            this.ucDS.Margin = new System.Windows.Forms.Padding(6);
            this.ucDS.MultiSelect = false;
            this.ucDS.Name = "ucDS";
            this.ucDS.ShowInfo = false;
            this.ucDS.ShowNavigat = true;
            this.ucDS.Size = new System.Drawing.Size(278, 22);
            this.ucDS.StrWhere = "";
            this.ucDS.TabIndex = 31;
            this.ucDS.TableName = ZenriRia.UCSelector.TableMainName.Distribution;
            this.ucDS.txtIDReadOnly = false;
            this.ucDS.Value = "";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(539, 87);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(51, 13);
            this.label4.TabIndex = 29;
            this.label4.Text = "مشتری :";
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(539, 59);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(59, 13);
            this.label5.TabIndex = 28;
            this.label5.Text = "مرکز توزیع :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(854, 59);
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
            this.label2.Location = new System.Drawing.Point(854, 86);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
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
            this.startdate.Location = new System.Drawing.Point(604, 55);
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
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 099);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(604, 83);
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
            this.gridProd.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته" +
    " بندی ستون ها</GroupByBoxInfo></LocalizableData>";
            this.gridProd.ContextMenuStrip = this.contextMenuStrip2;
            gridProd_DesignTimeLayout.LayoutString = resources.GetString("gridProd_DesignTimeLayout.LayoutString");
            this.gridProd.DesignTimeLayout = gridProd_DesignTimeLayout;
            this.gridProd.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridProd.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridProd.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.gridProd.Location = new System.Drawing.Point(0, 111);
            this.gridProd.Name = "gridProd";
            this.gridProd.Size = new System.Drawing.Size(914, 332);
            this.gridProd.TabIndex = 17;
            // 
            // contextMenuStrip2
            // 
            this.contextMenuStrip2.ImageScalingSize = new System.Drawing.Size(32, 32);
            this.contextMenuStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.enuEbtaleHame,
            this.enuEbtaleHameRet});
            this.contextMenuStrip2.Name = "contextMenuStrip2";
            this.contextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip2.Size = new System.Drawing.Size(197, 102);
            // 
            // enuEbtaleHame
            // 
            this.enuEbtaleHame.Font = new System.Drawing.Font("Tahoma", 9F);
            this.enuEbtaleHame.Image = global::ZenriRia.Properties.Resources.delete;
            this.enuEbtaleHame.Name = "enuEbtaleHame";
            this.enuEbtaleHame.Size = new System.Drawing.Size(196, 38);
            this.enuEbtaleHame.Text = "ابطال همه";
            this.enuEbtaleHame.Click += new System.EventHandler(this.enuEbtaleHame_Click);
            // 
            // enuEbtaleHameRet
            // 
            this.enuEbtaleHameRet.Enabled = false;
            this.enuEbtaleHameRet.Name = "enuEbtaleHameRet";
            this.enuEbtaleHameRet.Size = new System.Drawing.Size(196, 38);
            this.enuEbtaleHameRet.Text = "برگشت ابطال همه";
            this.enuEbtaleHameRet.Click += new System.EventHandler(this.enuEbtaleHameRet_Click);
            // 
            // FrmProhibitGoodRetHeader
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(914, 443);
            this.Controls.Add(this.gridProd);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmProhibitGoodRetHeader";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "مدیریت ممنوعیت برگشت کالا";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
            this.contextMenuStrip2.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem2;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem4;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem6;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem9;
        private UCSelector ucCustomer;
        private UCSelector ucDS;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private IDMCalendar startdate;
        private IDMCalendar enddate;
        private Telerik.WinControls.UI.RadMenu radMenu1;
        private Janus.Windows.GridEX.GridEX gridProd;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip2;
        private System.Windows.Forms.ToolStripMenuItem enuEbtaleHame;
        private System.Windows.Forms.ToolStripMenuItem enuEbtaleHameRet;

    }
}
