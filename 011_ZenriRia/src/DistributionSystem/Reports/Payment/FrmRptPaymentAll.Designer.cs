namespace ZenriRia.DistributionSystem.Reports.Payment
{
    partial class FrmRptPaymentAll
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
            Janus.Windows.GridEX.GridEXLayout gridCheque_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridCheque_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptPaymentAll));
            Janus.Windows.GridEX.GridEXLayout gridChequeDetail_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridChequeDetail_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridChequeDev_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridBank_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBank_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridBankDev_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridCash_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridCash_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridCashDev_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radPageView1 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridCheque = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            this.panel3 = new System.Windows.Forms.Panel();
            this.gridChequeDetail = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridChequeDev = new Janus.Windows.GridEX.GridEX();
            this.panel1 = new System.Windows.Forms.Panel();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.rdbLastStatus = new System.Windows.Forms.RadioButton();
            this.rdbUnitilStatus = new System.Windows.Forms.RadioButton();
            this.rdbBetweenStatus = new System.Windows.Forms.RadioButton();
            this.label7 = new System.Windows.Forms.Label();
            this.cmbChequeStatus = new Telerik.WinControls.UI.RadCheckedDropDownList();
            this.rdbLastDate = new System.Windows.Forms.RadioButton();
            this.rdbReciveDate = new System.Windows.Forms.RadioButton();
            this.rdbChequeDate = new System.Windows.Forms.RadioButton();
            this.radButton8 = new Telerik.WinControls.UI.RadButton();
            this.enddateCheque = new IDMCalendar();
            this.startdateCheque = new IDMCalendar();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridBank = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridBankDev = new Janus.Windows.GridEX.GridEX();
            this.panel2 = new System.Windows.Forms.Panel();
            this.enddateBank = new IDMCalendar();
            this.startdateBank = new IDMCalendar();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.radButton2 = new Telerik.WinControls.UI.RadButton();
            this.radButton3 = new Telerik.WinControls.UI.RadButton();
            this.radButton4 = new Telerik.WinControls.UI.RadButton();
            this.radPageViewPage3 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridCash = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox4 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridCashDev = new Janus.Windows.GridEX.GridEX();
            this.panel4 = new System.Windows.Forms.Panel();
            this.enddateCash = new IDMCalendar();
            this.startdateCash = new IDMCalendar();
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.radButton5 = new Telerik.WinControls.UI.RadButton();
            this.radButton6 = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).BeginInit();
            this.radPageView1.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCheque)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).BeginInit();
            this.radGroupBox3.SuspendLayout();
            this.panel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridChequeDetail)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridChequeDev)).BeginInit();
            this.panel1.SuspendLayout();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cmbChequeStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            this.radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBank)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBankDev)).BeginInit();
            this.panel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton4)).BeginInit();
            this.radPageViewPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCash)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox4)).BeginInit();
            this.radGroupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCashDev)).BeginInit();
            this.panel4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton6)).BeginInit();
            this.SuspendLayout();
            // 
            // radPageView1
            // 
            this.radPageView1.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radPageView1.Controls.Add(this.radPageViewPage1);
            this.radPageView1.Controls.Add(this.radPageViewPage2);
            this.radPageView1.Controls.Add(this.radPageViewPage3);
            this.radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.radPageView1.Location = new System.Drawing.Point(0, 0);
            this.radPageView1.Name = "radPageView1";
            this.radPageView1.RootElement.ControlBounds = new System.Drawing.Rectangle(0, 0, 400, 300);
            this.radPageView1.SelectedPage = this.radPageViewPage1;
            this.radPageView1.Size = new System.Drawing.Size(921, 490);
            this.radPageView1.TabIndex = 5;
            this.radPageView1.Text = "radPageView1";
            this.radPageView1.ThemeName = "TelerikMetroBlue";
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.gridCheque);
            this.radPageViewPage1.Controls.Add(this.radGroupBox3);
            this.radPageViewPage1.Controls.Add(this.radGroupBox1);
            this.radPageViewPage1.Image = global::ZenriRia.Properties.Resources.Check;
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(125F, 60F);
            this.radPageViewPage1.Location = new System.Drawing.Point(10, 69);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(900, 410);
            this.radPageViewPage1.Text = "مدیریت چک";
            // 
            // gridCheque
            // 
            this.gridCheque.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCheque.AlternatingColors = true;
            this.gridCheque.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridCheque_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridCheque_DesignTimeLayout_Reference_0.Instance");
            gridCheque_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridCheque_DesignTimeLayout_Reference_0});
            gridCheque_DesignTimeLayout.LayoutString = resources.GetString("gridCheque_DesignTimeLayout.LayoutString");
            this.gridCheque.DesignTimeLayout = gridCheque_DesignTimeLayout;
            this.gridCheque.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCheque.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridCheque.GroupByBoxVisible = false;
            this.gridCheque.Location = new System.Drawing.Point(0, 0);
            this.gridCheque.Name = "gridCheque";
            this.gridCheque.Size = new System.Drawing.Size(536, 220);
            this.gridCheque.TabIndex = 22;
            this.gridCheque.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridCheque.CurrentCellChanged += new System.EventHandler(this.gridCheque_CurrentCellChanged);
            // 
            // radGroupBox3
            // 
            this.radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox3.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox3.Controls.Add(this.panel3);
            this.radGroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox3.HeaderText = "تعیین وضغیت های چک انتخابی";
            this.radGroupBox3.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox3.Location = new System.Drawing.Point(0, 220);
            this.radGroupBox3.Name = "radGroupBox3";
            this.radGroupBox3.RootElement.ControlBounds = new System.Drawing.Rectangle(0, 224, 200, 100);
            this.radGroupBox3.Size = new System.Drawing.Size(536, 190);
            this.radGroupBox3.TabIndex = 23;
            this.radGroupBox3.Text = "تعیین وضغیت های چک انتخابی";
            this.radGroupBox3.ThemeName = "ControlDefault";
            // 
            // panel3
            // 
            this.panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel3.Controls.Add(this.gridChequeDetail);
            this.panel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel3.Location = new System.Drawing.Point(2, 18);
            this.panel3.Name = "panel3";
            this.panel3.Size = new System.Drawing.Size(532, 170);
            this.panel3.TabIndex = 53;
            // 
            // gridChequeDetail
            // 
            this.gridChequeDetail.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridChequeDetail.AlternatingColors = true;
            this.gridChequeDetail.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridChequeDetail_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridChequeDetail_DesignTimeLayout_Reference_0.Instance");
            gridChequeDetail_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridChequeDetail_DesignTimeLayout_Reference_0});
            gridChequeDetail_DesignTimeLayout.LayoutString = resources.GetString("gridChequeDetail_DesignTimeLayout.LayoutString");
            this.gridChequeDetail.DesignTimeLayout = gridChequeDetail_DesignTimeLayout;
            this.gridChequeDetail.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridChequeDetail.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridChequeDetail.GroupByBoxVisible = false;
            this.gridChequeDetail.Location = new System.Drawing.Point(0, 0);
            this.gridChequeDetail.Name = "gridChequeDetail";
            this.gridChequeDetail.Size = new System.Drawing.Size(528, 166);
            this.gridChequeDetail.TabIndex = 23;
            this.gridChequeDetail.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.gridChequeDev);
            this.radGroupBox1.Controls.Add(this.panel1);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Right;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(536, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.RootElement.ControlBounds = new System.Drawing.Rectangle(536, 0, 200, 100);
            this.radGroupBox1.Size = new System.Drawing.Size(364, 410);
            this.radGroupBox1.TabIndex = 21;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // gridChequeDev
            // 
            this.gridChequeDev.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridChequeDev.AlternatingColors = true;
            this.gridChequeDev.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridChequeDev_DesignTimeLayout.LayoutString = resources.GetString("gridChequeDev_DesignTimeLayout.LayoutString");
            this.gridChequeDev.DesignTimeLayout = gridChequeDev_DesignTimeLayout;
            this.gridChequeDev.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridChequeDev.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridChequeDev.GroupByBoxVisible = false;
            this.gridChequeDev.Location = new System.Drawing.Point(2, 220);
            this.gridChequeDev.Name = "gridChequeDev";
            this.gridChequeDev.Size = new System.Drawing.Size(360, 188);
            this.gridChequeDev.TabIndex = 46;
            this.gridChequeDev.RowCheckStateChanged += new Janus.Windows.GridEX.RowCheckStateChangeEventHandler(this.gridChequeDev_RowCheckStateChanged);
            this.gridChequeDev.EndCustomEdit += new Janus.Windows.GridEX.EndCustomEditEventHandler(this.gridChequeDev_EndCustomEdit);
            // 
            // panel1
            // 
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.groupBox1);
            this.panel1.Controls.Add(this.label7);
            this.panel1.Controls.Add(this.cmbChequeStatus);
            this.panel1.Controls.Add(this.rdbLastDate);
            this.panel1.Controls.Add(this.rdbReciveDate);
            this.panel1.Controls.Add(this.rdbChequeDate);
            this.panel1.Controls.Add(this.radButton8);
            this.panel1.Controls.Add(this.enddateCheque);
            this.panel1.Controls.Add(this.startdateCheque);
            this.panel1.Controls.Add(this.label2);
            this.panel1.Controls.Add(this.label1);
            this.panel1.Controls.Add(this.radButton1);
            this.panel1.Controls.Add(this.radButton7);
            this.panel1.Controls.Add(this.btnOk);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Location = new System.Drawing.Point(2, 18);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(360, 202);
            this.panel1.TabIndex = 53;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.rdbLastStatus);
            this.groupBox1.Controls.Add(this.rdbUnitilStatus);
            this.groupBox1.Controls.Add(this.rdbBetweenStatus);
            this.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.groupBox1.Location = new System.Drawing.Point(6, 3);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(200, 71);
            this.groupBox1.TabIndex = 52;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "جستجو بر روی تغییر وضعیت ها";
            // 
            // rdbLastStatus
            // 
            this.rdbLastStatus.AutoSize = true;
            this.rdbLastStatus.ForeColor = System.Drawing.Color.Maroon;
            this.rdbLastStatus.Location = new System.Drawing.Point(85, 53);
            this.rdbLastStatus.Name = "rdbLastStatus";
            this.rdbLastStatus.Size = new System.Drawing.Size(109, 17);
            this.rdbLastStatus.TabIndex = 51;
            this.rdbLastStatus.Text = "آخرین وضعیت چک";
            this.rdbLastStatus.UseVisualStyleBackColor = true;
            // 
            // rdbUnitilStatus
            // 
            this.rdbUnitilStatus.AutoSize = true;
            this.rdbUnitilStatus.ForeColor = System.Drawing.Color.Maroon;
            this.rdbUnitilStatus.Location = new System.Drawing.Point(54, 34);
            this.rdbUnitilStatus.Name = "rdbUnitilStatus";
            this.rdbUnitilStatus.Size = new System.Drawing.Size(140, 17);
            this.rdbUnitilStatus.TabIndex = 50;
            this.rdbUnitilStatus.Text = "تغییر وضعیت تا بازه پایانی";
            this.rdbUnitilStatus.UseVisualStyleBackColor = true;
            // 
            // rdbBetweenStatus
            // 
            this.rdbBetweenStatus.AutoSize = true;
            this.rdbBetweenStatus.ForeColor = System.Drawing.Color.Maroon;
            this.rdbBetweenStatus.Location = new System.Drawing.Point(80, 14);
            this.rdbBetweenStatus.Name = "rdbBetweenStatus";
            this.rdbBetweenStatus.Size = new System.Drawing.Size(114, 17);
            this.rdbBetweenStatus.TabIndex = 49;
            this.rdbBetweenStatus.Text = "تغییر وضعیت در بازه";
            this.rdbBetweenStatus.UseVisualStyleBackColor = true;
            // 
            // label7
            // 
            this.label7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label7.AutoSize = true;
            this.label7.ForeColor = System.Drawing.Color.Black;
            this.label7.Location = new System.Drawing.Point(282, 135);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(69, 13);
            this.label7.TabIndex = 50;
            this.label7.Text = "وضعیت چک :";
            // 
            // cmbChequeStatus
            // 
            this.cmbChequeStatus.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.cmbChequeStatus.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.cmbChequeStatus.Location = new System.Drawing.Point(6, 133);
            this.cmbChequeStatus.Name = "cmbChequeStatus";
            this.cmbChequeStatus.RootElement.ControlBounds = new System.Drawing.Rectangle(6, 133, 125, 20);
            this.cmbChequeStatus.RootElement.StretchVertically = true;
            this.cmbChequeStatus.Size = new System.Drawing.Size(270, 20);
            this.cmbChequeStatus.TabIndex = 49;
            // 
            // rdbLastDate
            // 
            this.rdbLastDate.AutoSize = true;
            this.rdbLastDate.Location = new System.Drawing.Point(210, 55);
            this.rdbLastDate.Name = "rdbLastDate";
            this.rdbLastDate.Size = new System.Drawing.Size(140, 17);
            this.rdbLastDate.TabIndex = 48;
            this.rdbLastDate.Text = "تاریخ آخرین تعیین وضعیت";
            this.rdbLastDate.UseVisualStyleBackColor = true;
            // 
            // rdbReciveDate
            // 
            this.rdbReciveDate.AutoSize = true;
            this.rdbReciveDate.Location = new System.Drawing.Point(271, 31);
            this.rdbReciveDate.Name = "rdbReciveDate";
            this.rdbReciveDate.Size = new System.Drawing.Size(79, 17);
            this.rdbReciveDate.TabIndex = 47;
            this.rdbReciveDate.Text = "تاریخ دریافت";
            this.rdbReciveDate.UseVisualStyleBackColor = true;
            // 
            // rdbChequeDate
            // 
            this.rdbChequeDate.AutoSize = true;
            this.rdbChequeDate.Checked = true;
            this.rdbChequeDate.Location = new System.Drawing.Point(283, 7);
            this.rdbChequeDate.Name = "rdbChequeDate";
            this.rdbChequeDate.Size = new System.Drawing.Size(67, 17);
            this.rdbChequeDate.TabIndex = 46;
            this.rdbChequeDate.TabStop = true;
            this.rdbChequeDate.Text = "تاریخ چک";
            this.rdbChequeDate.UseVisualStyleBackColor = true;
            // 
            // radButton8
            // 
            this.radButton8.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton8.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton8.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton8.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.radButton8.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton8.Location = new System.Drawing.Point(237, 62);
            this.radButton8.Name = "radButton8";
            this.radButton8.RootElement.ControlBounds = new System.Drawing.Rectangle(237, 62, 110, 24);
            this.radButton8.Size = new System.Drawing.Size(110, 34);
            this.radButton8.TabIndex = 34;
            this.radButton8.Text = "بازیابی اطلاعات";
            this.radButton8.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton8.ThemeName = "Breeze";
            this.radButton8.Visible = false;
            this.radButton8.Click += new System.EventHandler(this.radButton8_Click);
            // 
            // enddateCheque
            // 
            this.enddateCheque.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddateCheque.BackColor = System.Drawing.Color.White;
            this.enddateCheque.CalendarType = CalendarType.Grid;
            this.enddateCheque.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddateCheque.GregorianDate = new System.DateTime(((long)(0)));
            this.enddateCheque.IntDate = 13940306;
            this.enddateCheque.Location = new System.Drawing.Point(6, 107);
            this.enddateCheque.Name = "enddateCheque";
            this.enddateCheque.PersianDay = 6;
            this.enddateCheque.PersianMonth = 3;
            this.enddateCheque.Persianyear = 1394;
            this.enddateCheque.PickerStyle = true;
            this.enddateCheque.ShowDayText = false;
            this.enddateCheque.Size = new System.Drawing.Size(270, 20);
            this.enddateCheque.TabIndex = 3;
            this.enddateCheque.TextDate = "1394/03/06";
            this.enddateCheque.UpDownVisible = true;
            // 
            // startdateCheque
            // 
            this.startdateCheque.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdateCheque.BackColor = System.Drawing.Color.White;
            this.startdateCheque.CalendarType = CalendarType.Grid;
            this.startdateCheque.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdateCheque.GregorianDate = new System.DateTime(((long)(0)));
            this.startdateCheque.IntDate = 13940306;
            this.startdateCheque.Location = new System.Drawing.Point(6, 80);
            this.startdateCheque.Name = "startdateCheque";
            this.startdateCheque.PersianDay = 6;
            this.startdateCheque.PersianMonth = 3;
            this.startdateCheque.Persianyear = 1394;
            this.startdateCheque.PickerStyle = true;
            this.startdateCheque.ShowDayText = false;
            this.startdateCheque.Size = new System.Drawing.Size(270, 20);
            this.startdateCheque.TabIndex = 2;
            this.startdateCheque.TextDate = "1394/03/06";
            this.startdateCheque.UpDownVisible = true;
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(281, 111);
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
            this.label1.Location = new System.Drawing.Point(281, 83);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(122, 160);
            this.radButton1.Name = "radButton1";
            this.radButton1.RootElement.ControlBounds = new System.Drawing.Rectangle(122, 160, 110, 24);
            this.radButton1.Size = new System.Drawing.Size(110, 34);
            this.radButton1.TabIndex = 45;
            this.radButton1.Text = "خروجی اکسل";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton7.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(6, 160);
            this.radButton7.Name = "radButton7";
            this.radButton7.RootElement.ControlBounds = new System.Drawing.Rectangle(6, 160, 110, 24);
            this.radButton7.Size = new System.Drawing.Size(110, 34);
            this.radButton7.TabIndex = 35;
            this.radButton7.Text = "خــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            // 
            // btnOk
            // 
            this.btnOk.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOk.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.btnOk.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.btnOk.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(237, 160);
            this.btnOk.Name = "btnOk";
            this.btnOk.RootElement.ControlBounds = new System.Drawing.Rectangle(237, 160, 110, 24);
            this.btnOk.Size = new System.Drawing.Size(110, 34);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.Controls.Add(this.gridBank);
            this.radPageViewPage2.Controls.Add(this.radGroupBox2);
            this.radPageViewPage2.Image = global::ZenriRia.Properties.Resources.bank;
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(128F, 60F);
            this.radPageViewPage2.Location = new System.Drawing.Point(10, 69);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(900, 410);
            this.radPageViewPage2.Text = "مدیریت بانک";
            // 
            // gridBank
            // 
            this.gridBank.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBank.AlternatingColors = true;
            this.gridBank.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridBank_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridBank_DesignTimeLayout_Reference_0.Instance");
            gridBank_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridBank_DesignTimeLayout_Reference_0});
            gridBank_DesignTimeLayout.LayoutString = resources.GetString("gridBank_DesignTimeLayout.LayoutString");
            this.gridBank.DesignTimeLayout = gridBank_DesignTimeLayout;
            this.gridBank.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBank.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridBank.GroupByBoxVisible = false;
            this.gridBank.Location = new System.Drawing.Point(0, 0);
            this.gridBank.Name = "gridBank";
            this.gridBank.Size = new System.Drawing.Size(536, 410);
            this.gridBank.TabIndex = 24;
            this.gridBank.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox2.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox2.Controls.Add(this.gridBankDev);
            this.radGroupBox2.Controls.Add(this.panel2);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Right;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "منوی ابزار";
            this.radGroupBox2.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox2.Location = new System.Drawing.Point(536, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.RootElement.ControlBounds = new System.Drawing.Rectangle(536, 0, 200, 100);
            this.radGroupBox2.Size = new System.Drawing.Size(364, 410);
            this.radGroupBox2.TabIndex = 23;
            this.radGroupBox2.Text = "منوی ابزار";
            this.radGroupBox2.ThemeName = "ControlDefault";
            // 
            // gridBankDev
            // 
            this.gridBankDev.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBankDev.AlternatingColors = true;
            this.gridBankDev.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridBankDev_DesignTimeLayout.LayoutString = resources.GetString("gridBankDev_DesignTimeLayout.LayoutString");
            this.gridBankDev.DesignTimeLayout = gridBankDev_DesignTimeLayout;
            this.gridBankDev.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBankDev.GroupByBoxVisible = false;
            this.gridBankDev.Location = new System.Drawing.Point(2, 127);
            this.gridBankDev.Name = "gridBankDev";
            this.gridBankDev.Size = new System.Drawing.Size(360, 281);
            this.gridBankDev.TabIndex = 46;
            // 
            // panel2
            // 
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Controls.Add(this.enddateBank);
            this.panel2.Controls.Add(this.startdateBank);
            this.panel2.Controls.Add(this.label3);
            this.panel2.Controls.Add(this.label4);
            this.panel2.Controls.Add(this.radButton2);
            this.panel2.Controls.Add(this.radButton3);
            this.panel2.Controls.Add(this.radButton4);
            this.panel2.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel2.Location = new System.Drawing.Point(2, 18);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(360, 109);
            this.panel2.TabIndex = 53;
            // 
            // enddateBank
            // 
            this.enddateBank.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddateBank.BackColor = System.Drawing.Color.White;
            this.enddateBank.CalendarType = CalendarType.Grid;
            this.enddateBank.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddateBank.GregorianDate = new System.DateTime(((long)(0)));
            this.enddateBank.IntDate = 13940306;
            this.enddateBank.Location = new System.Drawing.Point(6, 34);
            this.enddateBank.Name = "enddateBank";
            this.enddateBank.PersianDay = 6;
            this.enddateBank.PersianMonth = 3;
            this.enddateBank.Persianyear = 1394;
            this.enddateBank.PickerStyle = false;
            this.enddateBank.ShowDayText = false;
            this.enddateBank.Size = new System.Drawing.Size(281, 20);
            this.enddateBank.TabIndex = 3;
            this.enddateBank.TextDate = "1394/03/06";
            this.enddateBank.UpDownVisible = true;
            // 
            // startdateBank
            // 
            this.startdateBank.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdateBank.BackColor = System.Drawing.Color.White;
            this.startdateBank.CalendarType = CalendarType.Grid;
            this.startdateBank.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdateBank.GregorianDate = new System.DateTime(((long)(0)));
            this.startdateBank.IntDate = 13940306;
            this.startdateBank.Location = new System.Drawing.Point(6, 7);
            this.startdateBank.Name = "startdateBank";
            this.startdateBank.PersianDay = 6;
            this.startdateBank.PersianMonth = 3;
            this.startdateBank.Persianyear = 1394;
            this.startdateBank.PickerStyle = false;
            this.startdateBank.ShowDayText = false;
            this.startdateBank.Size = new System.Drawing.Size(281, 20);
            this.startdateBank.TabIndex = 2;
            this.startdateBank.TextDate = "1394/03/06";
            this.startdateBank.UpDownVisible = true;
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(292, 38);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(44, 13);
            this.label3.TabIndex = 1;
            this.label3.Text = "تا تاریخ :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(292, 10);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(45, 13);
            this.label4.TabIndex = 0;
            this.label4.Text = "از تاریخ :";
            // 
            // radButton2
            // 
            this.radButton2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton2.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton2.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton2.Location = new System.Drawing.Point(122, 61);
            this.radButton2.Name = "radButton2";
            this.radButton2.RootElement.ControlBounds = new System.Drawing.Rectangle(122, 61, 110, 24);
            this.radButton2.Size = new System.Drawing.Size(110, 34);
            this.radButton2.TabIndex = 45;
            this.radButton2.Text = "خروجی اکسل";
            this.radButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton2.ThemeName = "Breeze";
            // 
            // radButton3
            // 
            this.radButton3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton3.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton3.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton3.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton3.Location = new System.Drawing.Point(6, 61);
            this.radButton3.Name = "radButton3";
            this.radButton3.RootElement.ControlBounds = new System.Drawing.Rectangle(6, 61, 110, 24);
            this.radButton3.Size = new System.Drawing.Size(110, 34);
            this.radButton3.TabIndex = 35;
            this.radButton3.Text = "خــــــروج";
            this.radButton3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton3.ThemeName = "Breeze";
            // 
            // radButton4
            // 
            this.radButton4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton4.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton4.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.radButton4.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton4.Location = new System.Drawing.Point(237, 61);
            this.radButton4.Name = "radButton4";
            this.radButton4.RootElement.ControlBounds = new System.Drawing.Rectangle(237, 61, 110, 24);
            this.radButton4.Size = new System.Drawing.Size(110, 34);
            this.radButton4.TabIndex = 34;
            this.radButton4.Text = "بازیابی اطلاعات";
            this.radButton4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton4.ThemeName = "Breeze";
            this.radButton4.Click += new System.EventHandler(this.radButton4_Click);
            // 
            // radPageViewPage3
            // 
            this.radPageViewPage3.Controls.Add(this.gridCash);
            this.radPageViewPage3.Controls.Add(this.radGroupBox4);
            this.radPageViewPage3.Image = global::ZenriRia.Properties.Resources.cash;
            this.radPageViewPage3.ItemSize = new System.Drawing.SizeF(141F, 60F);
            this.radPageViewPage3.Location = new System.Drawing.Point(10, 69);
            this.radPageViewPage3.Name = "radPageViewPage3";
            this.radPageViewPage3.Size = new System.Drawing.Size(900, 410);
            this.radPageViewPage3.Text = "مدیریت صندوق";
            // 
            // gridCash
            // 
            this.gridCash.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCash.AlternatingColors = true;
            this.gridCash.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridCash_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridCash_DesignTimeLayout_Reference_0.Instance");
            gridCash_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridCash_DesignTimeLayout_Reference_0});
            gridCash_DesignTimeLayout.LayoutString = resources.GetString("gridCash_DesignTimeLayout.LayoutString");
            this.gridCash.DesignTimeLayout = gridCash_DesignTimeLayout;
            this.gridCash.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCash.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridCash.GroupByBoxVisible = false;
            this.gridCash.Location = new System.Drawing.Point(0, 0);
            this.gridCash.Name = "gridCash";
            this.gridCash.Size = new System.Drawing.Size(536, 410);
            this.gridCash.TabIndex = 26;
            this.gridCash.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // radGroupBox4
            // 
            this.radGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox4.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox4.Controls.Add(this.gridCashDev);
            this.radGroupBox4.Controls.Add(this.panel4);
            this.radGroupBox4.Dock = System.Windows.Forms.DockStyle.Right;
            this.radGroupBox4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox4.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox4.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox4.HeaderText = "منوی ابزار";
            this.radGroupBox4.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox4.Location = new System.Drawing.Point(536, 0);
            this.radGroupBox4.Name = "radGroupBox4";
            this.radGroupBox4.RootElement.ControlBounds = new System.Drawing.Rectangle(536, 0, 200, 100);
            this.radGroupBox4.Size = new System.Drawing.Size(364, 410);
            this.radGroupBox4.TabIndex = 25;
            this.radGroupBox4.Text = "منوی ابزار";
            this.radGroupBox4.ThemeName = "ControlDefault";
            // 
            // gridCashDev
            // 
            this.gridCashDev.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCashDev.AlternatingColors = true;
            this.gridCashDev.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridCashDev_DesignTimeLayout.LayoutString = resources.GetString("gridCashDev_DesignTimeLayout.LayoutString");
            this.gridCashDev.DesignTimeLayout = gridCashDev_DesignTimeLayout;
            this.gridCashDev.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCashDev.GroupByBoxVisible = false;
            this.gridCashDev.Location = new System.Drawing.Point(2, 127);
            this.gridCashDev.Name = "gridCashDev";
            this.gridCashDev.Size = new System.Drawing.Size(360, 281);
            this.gridCashDev.TabIndex = 46;
            // 
            // panel4
            // 
            this.panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel4.Controls.Add(this.enddateCash);
            this.panel4.Controls.Add(this.startdateCash);
            this.panel4.Controls.Add(this.label5);
            this.panel4.Controls.Add(this.label6);
            this.panel4.Controls.Add(this.radButton5);
            this.panel4.Controls.Add(this.radButton6);
            this.panel4.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel4.Location = new System.Drawing.Point(2, 18);
            this.panel4.Name = "panel4";
            this.panel4.Size = new System.Drawing.Size(360, 109);
            this.panel4.TabIndex = 53;
            // 
            // enddateCash
            // 
            this.enddateCash.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddateCash.BackColor = System.Drawing.Color.White;
            this.enddateCash.CalendarType = CalendarType.Grid;
            this.enddateCash.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddateCash.GregorianDate = new System.DateTime(((long)(0)));
            this.enddateCash.IntDate = 13940306;
            this.enddateCash.Location = new System.Drawing.Point(6, 34);
            this.enddateCash.Name = "enddateCash";
            this.enddateCash.PersianDay = 6;
            this.enddateCash.PersianMonth = 3;
            this.enddateCash.Persianyear = 1394;
            this.enddateCash.PickerStyle = false;
            this.enddateCash.ShowDayText = false;
            this.enddateCash.Size = new System.Drawing.Size(281, 20);
            this.enddateCash.TabIndex = 3;
            this.enddateCash.TextDate = "1394/03/06";
            this.enddateCash.UpDownVisible = true;
            // 
            // startdateCash
            // 
            this.startdateCash.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdateCash.BackColor = System.Drawing.Color.White;
            this.startdateCash.CalendarType = CalendarType.Grid;
            this.startdateCash.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdateCash.GregorianDate = new System.DateTime(((long)(0)));
            this.startdateCash.IntDate = 13940306;
            this.startdateCash.Location = new System.Drawing.Point(6, 7);
            this.startdateCash.Name = "startdateCash";
            this.startdateCash.PersianDay = 6;
            this.startdateCash.PersianMonth = 3;
            this.startdateCash.Persianyear = 1394;
            this.startdateCash.PickerStyle = false;
            this.startdateCash.ShowDayText = false;
            this.startdateCash.Size = new System.Drawing.Size(281, 20);
            this.startdateCash.TabIndex = 2;
            this.startdateCash.TextDate = "1394/03/06";
            this.startdateCash.UpDownVisible = true;
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(292, 38);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(44, 13);
            this.label5.TabIndex = 1;
            this.label5.Text = "تا تاریخ :";
            // 
            // label6
            // 
            this.label6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label6.AutoSize = true;
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(292, 10);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(45, 13);
            this.label6.TabIndex = 0;
            this.label6.Text = "از تاریخ :";
            // 
            // radButton5
            // 
            this.radButton5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton5.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton5.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton5.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton5.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton5.Location = new System.Drawing.Point(122, 61);
            this.radButton5.Name = "radButton5";
            this.radButton5.RootElement.ControlBounds = new System.Drawing.Rectangle(122, 61, 110, 24);
            this.radButton5.Size = new System.Drawing.Size(110, 34);
            this.radButton5.TabIndex = 45;
            this.radButton5.Text = "خروجی اکسل";
            this.radButton5.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton5.ThemeName = "Breeze";
            // 
            // radButton6
            // 
            this.radButton6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton6.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton6.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton6.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton6.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton6.Location = new System.Drawing.Point(6, 61);
            this.radButton6.Name = "radButton6";
            this.radButton6.RootElement.ControlBounds = new System.Drawing.Rectangle(6, 61, 110, 24);
            this.radButton6.Size = new System.Drawing.Size(110, 34);
            this.radButton6.TabIndex = 35;
            this.radButton6.Text = "خــــــروج";
            this.radButton6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton6.ThemeName = "Breeze";
            // 
            // FrmRptPaymentAll
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(921, 490);
            this.Controls.Add(this.radPageView1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmRptPaymentAll";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "گزارش کلی مالی و خزانه";
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).EndInit();
            this.radPageView1.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCheque)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).EndInit();
            this.radGroupBox3.ResumeLayout(false);
            this.panel3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridChequeDetail)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridChequeDev)).EndInit();
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cmbChequeStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            this.radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBank)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBankDev)).EndInit();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton4)).EndInit();
            this.radPageViewPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCash)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox4)).EndInit();
            this.radGroupBox4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCashDev)).EndInit();
            this.panel4.ResumeLayout(false);
            this.panel4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton6)).EndInit();
            this.ResumeLayout(false);

        }

        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage3;
        private Janus.Windows.GridEX.GridEX gridCheque;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Janus.Windows.GridEX.GridEX gridChequeDev;
        private System.Windows.Forms.Panel panel1;
        private IDMCalendar enddateCheque;
        private IDMCalendar startdateCheque;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private System.Windows.Forms.RadioButton rdbLastDate;
        private System.Windows.Forms.RadioButton rdbReciveDate;
        private System.Windows.Forms.RadioButton rdbChequeDate;
        private Janus.Windows.GridEX.GridEX gridBank;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Janus.Windows.GridEX.GridEX gridBankDev;
        private System.Windows.Forms.Panel panel2;
        private IDMCalendar enddateBank;
        private IDMCalendar startdateBank;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private Telerik.WinControls.UI.RadButton radButton2;
        private Telerik.WinControls.UI.RadButton radButton3;
        private Telerik.WinControls.UI.RadButton radButton4;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private System.Windows.Forms.Panel panel3;
        private Janus.Windows.GridEX.GridEX gridChequeDetail;
        private Janus.Windows.GridEX.GridEX gridCash;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox4;
        private Janus.Windows.GridEX.GridEX gridCashDev;
        private System.Windows.Forms.Panel panel4;
        private IDMCalendar enddateCash;
        private IDMCalendar startdateCash;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private Telerik.WinControls.UI.RadButton radButton5;
        private Telerik.WinControls.UI.RadButton radButton6;
        private Telerik.WinControls.UI.RadButton radButton8;
        private System.Windows.Forms.Label label7;
        private Telerik.WinControls.UI.RadCheckedDropDownList cmbChequeStatus;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.RadioButton rdbUnitilStatus;
        private System.Windows.Forms.RadioButton rdbBetweenStatus;
        private System.Windows.Forms.RadioButton rdbLastStatus;
    }
}
