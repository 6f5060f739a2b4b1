namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    partial class FrmRptSalesPayment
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptSalesPayment));
            Janus.Windows.GridEX.GridEXLayout gridInv_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            Janus.Windows.GridEX.GridEXLayout gridRaas_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridRaas_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radButton2 = new Telerik.WinControls.UI.RadButton();
            this.txtDaysTakhir = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.ChkNoCheq = new System.Windows.Forms.CheckBox();
            this.gridInv = new Janus.Windows.GridEX.GridEX();
            this.label29 = new System.Windows.Forms.Label();
            this.txtFactNo = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.txtTajil = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.txtTakhir = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.ucVisitor = new ZenriRia.UCSelector();
            this.label7 = new System.Windows.Forms.Label();
            this.ucCustomer = new ZenriRia.UCSelector();
            this.ucDS = new ZenriRia.UCSelector();
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.startdate = new ZenriRia.JALNETIXCalendar();
            this.enddate = new ZenriRia.JALNETIXCalendar();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.splitContainer1 = new System.Windows.Forms.SplitContainer();
            this.radPageView1 = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridRaas = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).BeginInit();
            this.splitContainer1.Panel1.SuspendLayout();
            this.splitContainer1.Panel2.SuspendLayout();
            this.splitContainer1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).BeginInit();
            this.radPageView1.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            this.radPageViewPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridRaas)).BeginInit();
            this.SuspendLayout();
            // 
            // DocReport
            // 
            this.DocReport.Enabled = true;
            this.DocReport.Location = new System.Drawing.Point(241, 145);
            this.DocReport.Name = "DocReport";
            this.DocReport.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("DocReport.OcxState")));
            this.DocReport.Size = new System.Drawing.Size(28, 28);
            this.DocReport.TabIndex = 20;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(336, 26);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(336, 54);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radButton2);
            this.radGroupBox1.Controls.Add(this.txtDaysTakhir);
            this.radGroupBox1.Controls.Add(this.label10);
            this.radGroupBox1.Controls.Add(this.label9);
            this.radGroupBox1.Controls.Add(this.ChkNoCheq);
            this.radGroupBox1.Controls.Add(this.gridInv);
            this.radGroupBox1.Controls.Add(this.label29);
            this.radGroupBox1.Controls.Add(this.txtFactNo);
            this.radGroupBox1.Controls.Add(this.label8);
            this.radGroupBox1.Controls.Add(this.txtTajil);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Controls.Add(this.txtTakhir);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.DocReport);
            this.radGroupBox1.Controls.Add(this.ucVisitor);
            this.radGroupBox1.Controls.Add(this.label7);
            this.radGroupBox1.Controls.Add(this.ucCustomer);
            this.radGroupBox1.Controls.Add(this.ucDS);
            this.radGroupBox1.Controls.Add(this.label5);
            this.radGroupBox1.Controls.Add(this.label6);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.startdate);
            this.radGroupBox1.Controls.Add(this.enddate);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(416, 673);
            this.radGroupBox1.TabIndex = 18;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // radButton2
            // 
            this.radButton2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.radButton2.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton2.Location = new System.Drawing.Point(22, 588);
            this.radButton2.Name = "radButton2";
            this.radButton2.Size = new System.Drawing.Size(180, 36);
            this.radButton2.TabIndex = 67;
            this.radButton2.Text = "خروجی اکسل راس";
            this.radButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton2.ThemeName = "Breeze";
            this.radButton2.Click += new System.EventHandler(this.radButton2_Click);
            // 
            // txtDaysTakhir
            // 
            this.txtDaysTakhir.Location = new System.Drawing.Point(20, 238);
            this.txtDaysTakhir.Name = "txtDaysTakhir";
            this.txtDaysTakhir.Size = new System.Drawing.Size(197, 21);
            this.txtDaysTakhir.TabIndex = 66;
            this.txtDaysTakhir.Text = "15";
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.ForeColor = System.Drawing.Color.Black;
            this.label10.Location = new System.Drawing.Point(244, 241);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(157, 13);
            this.label10.TabIndex = 65;
            this.label10.Text = "تعداد روز مجاز تاخیر(بخشودگی) :";
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.ForeColor = System.Drawing.Color.Black;
            this.label9.Location = new System.Drawing.Point(211, 216);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(190, 13);
            this.label9.TabIndex = 64;
            this.label9.Text = "محاسبه تاخیر فاکتور باز سر رسید شده :";
            // 
            // ChkNoCheq
            // 
            this.ChkNoCheq.AutoSize = true;
            this.ChkNoCheq.Checked = true;
            this.ChkNoCheq.CheckState = System.Windows.Forms.CheckState.Checked;
            this.ChkNoCheq.Location = new System.Drawing.Point(178, 216);
            this.ChkNoCheq.Name = "ChkNoCheq";
            this.ChkNoCheq.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChkNoCheq.Size = new System.Drawing.Size(15, 14);
            this.ChkNoCheq.TabIndex = 63;
            this.ChkNoCheq.UseVisualStyleBackColor = true;
            // 
            // gridInv
            // 
            this.gridInv.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridInv.AlternatingColors = true;
            this.gridInv.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridInv_DesignTimeLayout.LayoutString = resources.GetString("gridInv_DesignTimeLayout.LayoutString");
            this.gridInv.DesignTimeLayout = gridInv_DesignTimeLayout;
            this.gridInv.GroupByBoxVisible = false;
            this.gridInv.Location = new System.Drawing.Point(20, 302);
            this.gridInv.Name = "gridInv";
            this.gridInv.Size = new System.Drawing.Size(310, 238);
            this.gridInv.TabIndex = 62;
            // 
            // label29
            // 
            this.label29.AutoSize = true;
            this.label29.ForeColor = System.Drawing.Color.Black;
            this.label29.Location = new System.Drawing.Point(345, 302);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(63, 13);
            this.label29.TabIndex = 60;
            this.label29.Text = "نوع فعالیت :";
            // 
            // txtFactNo
            // 
            this.txtFactNo.Location = new System.Drawing.Point(180, 188);
            this.txtFactNo.Name = "txtFactNo";
            this.txtFactNo.Size = new System.Drawing.Size(126, 21);
            this.txtFactNo.TabIndex = 51;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.ForeColor = System.Drawing.Color.Black;
            this.label8.Location = new System.Drawing.Point(314, 191);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(73, 13);
            this.label8.TabIndex = 50;
            this.label8.Text = "شماره فاکتور :";
            // 
            // txtTajil
            // 
            this.txtTajil.Location = new System.Drawing.Point(19, 76);
            this.txtTajil.Name = "txtTajil";
            this.txtTajil.Size = new System.Drawing.Size(108, 21);
            this.txtTajil.TabIndex = 49;
            this.txtTajil.Text = "2";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(136, 82);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(69, 13);
            this.label4.TabIndex = 48;
            this.label4.Text = "درصد تعجیل :";
            // 
            // txtTakhir
            // 
            this.txtTakhir.Location = new System.Drawing.Point(221, 78);
            this.txtTakhir.Name = "txtTakhir";
            this.txtTakhir.Size = new System.Drawing.Size(108, 21);
            this.txtTakhir.TabIndex = 47;
            this.txtTakhir.Text = "2";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(336, 82);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(63, 13);
            this.label3.TabIndex = 46;
            this.label3.Text = "درصد تاخیر :";
            // 
            // radButton1
            // 
            this.radButton1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(221, 588);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(180, 36);
            this.radButton1.TabIndex = 45;
            this.radButton1.Text = "خروجی اکسل فاکتورها";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // ucVisitor
            // 
            this.ucVisitor.ID = "-1";
            this.ucVisitor.IsContinuGoodCode = false;
            this.ucVisitor.IsGroup = false;
            this.ucVisitor.Location = new System.Drawing.Point(20, 132);
            this.ucVisitor.MultiSelect = false;
            this.ucVisitor.Name = "ucVisitor";
            this.ucVisitor.ShowInfo = false;
            this.ucVisitor.ShowNavigat = false;
            this.ucVisitor.Size = new System.Drawing.Size(309, 22);
            this.ucVisitor.StrWhere = "";
            this.ucVisitor.TabIndex = 41;
            this.ucVisitor.TableName = ZenriRia.UCSelector.TableMainName.Visitor;
            this.ucVisitor.txtIDReadOnly = false;
            this.ucVisitor.Value = "";
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.ForeColor = System.Drawing.Color.Black;
            this.label7.Location = new System.Drawing.Point(336, 137);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(43, 13);
            this.label7.TabIndex = 40;
            this.label7.Text = "ویزیتور :";
            // 
            // ucCustomer
            // 
            this.ucCustomer.ID = "-1";
            this.ucCustomer.IsContinuGoodCode = false;
            this.ucCustomer.IsGroup = false;
            this.ucCustomer.Location = new System.Drawing.Point(20, 160);
            this.ucCustomer.MultiSelect = false;
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.ShowInfo = false;
            this.ucCustomer.ShowNavigat = false;
            this.ucCustomer.Size = new System.Drawing.Size(309, 22);
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TabIndex = 39;
            this.ucCustomer.TableName = ZenriRia.UCSelector.TableMainName.Customer;
            this.ucCustomer.txtIDReadOnly = false;
            this.ucCustomer.Value = "";
            // 
            // ucDS
            // 
            this.ucDS.ID = "-1";
            this.ucDS.IsContinuGoodCode = false;
            this.ucDS.IsGroup = false;
            this.ucDS.Location = new System.Drawing.Point(20, 105);
            this.ucDS.MultiSelect = false;
            this.ucDS.Name = "ucDS";
            this.ucDS.ShowInfo = false;
            this.ucDS.ShowNavigat = false;
            this.ucDS.Size = new System.Drawing.Size(309, 22);
            this.ucDS.StrWhere = "";
            this.ucDS.TabIndex = 38;
            this.ucDS.TableName = ZenriRia.UCSelector.TableMainName.Distribution;
            this.ucDS.txtIDReadOnly = false;
            this.ucDS.Value = "";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(336, 165);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(51, 13);
            this.label5.TabIndex = 37;
            this.label5.Text = "مشتری :";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(336, 110);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(59, 13);
            this.label6.TabIndex = 36;
            this.label6.Text = "مرکز توزیع :";
            // 
            // radButton7
            // 
            this.radButton7.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(20, 631);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(381, 36);
            this.radButton7.TabIndex = 35;
            this.radButton7.Text = "خــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.btnOk.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(20, 546);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(381, 36);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // startdate
            // 
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = ZenriRia.CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(20, 23);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(309, 20);
            this.startdate.TabIndex = 2;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = ZenriRia.CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(20, 50);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(309, 20);
            this.enddate.TabIndex = 3;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.InactiveBorder;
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
            this.gridBasket.Size = new System.Drawing.Size(802, 629);
            this.gridBasket.TabIndex = 19;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            // 
            // splitContainer1
            // 
            this.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer1.Location = new System.Drawing.Point(0, 0);
            this.splitContainer1.Name = "splitContainer1";
            // 
            // splitContainer1.Panel1
            // 
            this.splitContainer1.Panel1.Controls.Add(this.radGroupBox1);
            this.splitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            // 
            // splitContainer1.Panel2
            // 
            this.splitContainer1.Panel2.Controls.Add(this.radPageView1);
            this.splitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.splitContainer1.Size = new System.Drawing.Size(1161, 673);
            this.splitContainer1.SplitterDistance = 416;
            this.splitContainer1.TabIndex = 21;
            // 
            // radPageView1
            // 
            this.radPageView1.Controls.Add(this.radPageViewPage1);
            this.radPageView1.Controls.Add(this.radPageViewPage2);
            this.radPageView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radPageView1.Location = new System.Drawing.Point(0, 0);
            this.radPageView1.Name = "radPageView1";
            this.radPageView1.SelectedPage = this.radPageViewPage2;
            this.radPageView1.Size = new System.Drawing.Size(741, 673);
            this.radPageView1.TabIndex = 0;
            this.radPageView1.Text = "radPageView1";
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.gridBasket);
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(90F, 28F);
            this.radPageViewPage1.Location = new System.Drawing.Point(10, 33);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(802, 629);
            this.radPageViewPage1.Text = "به تفکیک فاکتور";
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.Controls.Add(this.gridRaas);
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(101F, 28F);
            this.radPageViewPage2.Location = new System.Drawing.Point(10, 37);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(720, 625);
            this.radPageViewPage2.Text = "محاسبه راس مبالغ";
            // 
            // gridRaas
            // 
            this.gridRaas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridRaas.AlternatingColors = true;
            this.gridRaas.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.InactiveBorder;
            gridRaas_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridRaas_DesignTimeLayout_Reference_0.Instance")));
            gridRaas_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridRaas_DesignTimeLayout_Reference_0});
            gridRaas_DesignTimeLayout.LayoutString = resources.GetString("gridRaas_DesignTimeLayout.LayoutString");
            this.gridRaas.DesignTimeLayout = gridRaas_DesignTimeLayout;
            this.gridRaas.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridRaas.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridRaas.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridRaas.GroupByBoxVisible = false;
            this.gridRaas.Location = new System.Drawing.Point(0, 0);
            this.gridRaas.Name = "gridRaas";
            this.gridRaas.Size = new System.Drawing.Size(720, 625);
            this.gridRaas.TabIndex = 20;
            this.gridRaas.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridRaas.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            // 
            // FrmRptSalesPayment
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1161, 673);
            this.Controls.Add(this.splitContainer1);
            this.Name = "FrmRptSalesPayment";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "گزارش تاخیر و تعجیل";
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.splitContainer1.Panel1.ResumeLayout(false);
            this.splitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).EndInit();
            this.splitContainer1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radPageView1)).EndInit();
            this.radPageView1.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            this.radPageViewPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridRaas)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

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
        private UCSelector ucCustomer;
        private UCSelector ucDS;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private UCSelector ucVisitor;
        private System.Windows.Forms.Label label7;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadButton radButton1;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtTajil;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtTakhir;
        private System.Windows.Forms.TextBox txtFactNo;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label29;
        private Janus.Windows.GridEX.GridEX gridInv;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.CheckBox ChkNoCheq;
        private System.Windows.Forms.SplitContainer splitContainer1;
        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Janus.Windows.GridEX.GridEX gridRaas;
        private System.Windows.Forms.TextBox txtDaysTakhir;
        private System.Windows.Forms.Label label10;
        private Telerik.WinControls.UI.RadButton radButton2;
    }
}
