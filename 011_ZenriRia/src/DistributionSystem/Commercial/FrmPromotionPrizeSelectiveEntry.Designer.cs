namespace ZenriRia.DistributionSystem.Commercial
{
    partial class FrmPromotionPrizeSelectiveEntry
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
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout gridPrize_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPrize_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPromotionPrizeSelectiveEntry));
            this.chkAmount = new System.Windows.Forms.CheckBox();
            this.chkQty = new System.Windows.Forms.CheckBox();
            this.chkPercent = new System.Windows.Forms.CheckBox();
            this.chkPayment = new System.Windows.Forms.CheckBox();
            this.txtAmountA = new System.Windows.Forms.TextBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.txtAmountB = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.rdbQty = new System.Windows.Forms.RadioButton();
            this.rdbPer = new System.Windows.Forms.RadioButton();
            this.txtQtyB = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.txtQtyA = new System.Windows.Forms.TextBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.rdbExpire30 = new System.Windows.Forms.RadioButton();
            this.rdbExpire180To360 = new System.Windows.Forms.RadioButton();
            this.rdbExpire90To180 = new System.Windows.Forms.RadioButton();
            this.rdbExpire60To90 = new System.Windows.Forms.RadioButton();
            this.rdbExpire60 = new System.Windows.Forms.RadioButton();
            this.rdbAllSupplier = new System.Windows.Forms.RadioButton();
            this.rdbAllOrder = new System.Windows.Forms.RadioButton();
            this.rdbRowGoodCode = new System.Windows.Forms.RadioButton();
            this.txtPaymentB = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.txtPaymentA = new System.Windows.Forms.TextBox();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.txtPercentB = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtPercentA = new System.Windows.Forms.TextBox();
            this.groupBox6 = new System.Windows.Forms.GroupBox();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.panel1 = new System.Windows.Forms.Panel();
            this.gridPrize = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.حذفازلیستToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.پیشفرضToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.UCProd = new UCSelector();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).BeginInit();
            this.contextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            this.SuspendLayout();
            // 
            // chkAmount
            // 
            this.chkAmount.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkAmount.AutoSize = true;
            this.chkAmount.ForeColor = System.Drawing.Color.Maroon;
            this.chkAmount.Location = new System.Drawing.Point(662, 18);
            this.chkAmount.Name = "chkAmount";
            this.chkAmount.Size = new System.Drawing.Size(76, 17);
            this.chkAmount.TabIndex = 0;
            this.chkAmount.Text = "جایزه ریالی";
            this.chkAmount.UseVisualStyleBackColor = true;
            this.chkAmount.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // chkQty
            // 
            this.chkQty.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkQty.AutoSize = true;
            this.chkQty.ForeColor = System.Drawing.Color.Maroon;
            this.chkQty.Location = new System.Drawing.Point(653, 18);
            this.chkQty.Name = "chkQty";
            this.chkQty.Size = new System.Drawing.Size(85, 17);
            this.chkQty.TabIndex = 1;
            this.chkQty.Text = "جایزه تعدادی";
            this.chkQty.UseVisualStyleBackColor = true;
            this.chkQty.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // chkPercent
            // 
            this.chkPercent.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkPercent.AutoSize = true;
            this.chkPercent.ForeColor = System.Drawing.Color.Maroon;
            this.chkPercent.Location = new System.Drawing.Point(652, 18);
            this.chkPercent.Name = "chkPercent";
            this.chkPercent.Size = new System.Drawing.Size(86, 17);
            this.chkPercent.TabIndex = 2;
            this.chkPercent.Text = "جایزه درصدی";
            this.chkPercent.UseVisualStyleBackColor = true;
            this.chkPercent.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // chkPayment
            // 
            this.chkPayment.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkPayment.AutoSize = true;
            this.chkPayment.ForeColor = System.Drawing.Color.Maroon;
            this.chkPayment.Location = new System.Drawing.Point(619, 18);
            this.chkPayment.Name = "chkPayment";
            this.chkPayment.Size = new System.Drawing.Size(119, 17);
            this.chkPayment.TabIndex = 3;
            this.chkPayment.Text = "جایزه مدت بازپرداخت";
            this.chkPayment.UseVisualStyleBackColor = true;
            this.chkPayment.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // txtAmountA
            // 
            this.txtAmountA.Location = new System.Drawing.Point(6, 16);
            this.txtAmountA.Name = "txtAmountA";
            this.txtAmountA.Size = new System.Drawing.Size(105, 21);
            this.txtAmountA.TabIndex = 4;
            this.txtAmountA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.txtAmountB);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Controls.Add(this.chkAmount);
            this.groupBox1.Controls.Add(this.txtAmountA);
            this.groupBox1.Location = new System.Drawing.Point(6, 11);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(753, 45);
            this.groupBox1.TabIndex = 12;
            this.groupBox1.TabStop = false;
            // 
            // txtAmountB
            // 
            this.txtAmountB.Location = new System.Drawing.Point(396, 14);
            this.txtAmountB.Name = "txtAmountB";
            this.txtAmountB.Size = new System.Drawing.Size(10, 21);
            this.txtAmountB.TabIndex = 11;
            this.txtAmountB.Visible = false;
            this.txtAmountB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(117, 19);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(83, 13);
            this.label1.TabIndex = 9;
            this.label1.Text = "بخشنامه فروش:";
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.rdbQty);
            this.groupBox2.Controls.Add(this.rdbPer);
            this.groupBox2.Controls.Add(this.txtQtyB);
            this.groupBox2.Controls.Add(this.UCProd);
            this.groupBox2.Controls.Add(this.label9);
            this.groupBox2.Controls.Add(this.label3);
            this.groupBox2.Controls.Add(this.txtQtyA);
            this.groupBox2.Controls.Add(this.chkQty);
            this.groupBox2.Location = new System.Drawing.Point(6, 58);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(753, 75);
            this.groupBox2.TabIndex = 13;
            this.groupBox2.TabStop = false;
            // 
            // rdbQty
            // 
            this.rdbQty.AutoSize = true;
            this.rdbQty.Checked = true;
            this.rdbQty.Location = new System.Drawing.Point(220, 18);
            this.rdbQty.Name = "rdbQty";
            this.rdbQty.Size = new System.Drawing.Size(80, 17);
            this.rdbQty.TabIndex = 26;
            this.rdbQty.TabStop = true;
            this.rdbQty.Text = "نسبت تعداد";
            this.rdbQty.UseVisualStyleBackColor = true;
            // 
            // rdbPer
            // 
            this.rdbPer.AutoSize = true;
            this.rdbPer.Location = new System.Drawing.Point(219, 46);
            this.rdbPer.Name = "rdbPer";
            this.rdbPer.Size = new System.Drawing.Size(81, 17);
            this.rdbPer.TabIndex = 25;
            this.rdbPer.Text = "نسبت درصد";
            this.rdbPer.UseVisualStyleBackColor = true;
            // 
            // txtQtyB
            // 
            this.txtQtyB.Location = new System.Drawing.Point(356, 15);
            this.txtQtyB.Name = "txtQtyB";
            this.txtQtyB.Size = new System.Drawing.Size(10, 21);
            this.txtQtyB.TabIndex = 23;
            this.txtQtyB.Visible = false;
            this.txtQtyB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // label9
            // 
            this.label9.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label9.AutoSize = true;
            this.label9.ForeColor = System.Drawing.Color.White;
            this.label9.Location = new System.Drawing.Point(675, 48);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(61, 13);
            this.label9.TabIndex = 17;
            this.label9.Text = "انتخاب کالا :";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(116, 19);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(83, 13);
            this.label3.TabIndex = 10;
            this.label3.Text = "بخشنامه فروش:";
            // 
            // txtQtyA
            // 
            this.txtQtyA.Location = new System.Drawing.Point(6, 15);
            this.txtQtyA.Name = "txtQtyA";
            this.txtQtyA.Size = new System.Drawing.Size(105, 21);
            this.txtQtyA.TabIndex = 4;
            this.txtQtyA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.rdbExpire30);
            this.groupBox3.Controls.Add(this.rdbExpire180To360);
            this.groupBox3.Controls.Add(this.rdbExpire90To180);
            this.groupBox3.Controls.Add(this.rdbExpire60To90);
            this.groupBox3.Controls.Add(this.rdbExpire60);
            this.groupBox3.Controls.Add(this.rdbAllSupplier);
            this.groupBox3.Controls.Add(this.rdbAllOrder);
            this.groupBox3.Controls.Add(this.rdbRowGoodCode);
            this.groupBox3.Controls.Add(this.txtPaymentB);
            this.groupBox3.Controls.Add(this.label4);
            this.groupBox3.Controls.Add(this.txtPaymentA);
            this.groupBox3.Controls.Add(this.chkPayment);
            this.groupBox3.Location = new System.Drawing.Point(6, 180);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(753, 91);
            this.groupBox3.TabIndex = 14;
            this.groupBox3.TabStop = false;
            // 
            // rdbExpire30
            // 
            this.rdbExpire30.AutoSize = true;
            this.rdbExpire30.Location = new System.Drawing.Point(649, 64);
            this.rdbExpire30.Name = "rdbExpire30";
            this.rdbExpire30.Size = new System.Drawing.Size(98, 17);
            this.rdbExpire30.TabIndex = 22;
            this.rdbExpire30.Text = "انقضا 0 تا 30 روز";
            this.rdbExpire30.UseVisualStyleBackColor = true;
            // 
            // rdbExpire180To360
            // 
            this.rdbExpire180To360.AutoSize = true;
            this.rdbExpire180To360.Location = new System.Drawing.Point(45, 64);
            this.rdbExpire180To360.Name = "rdbExpire180To360";
            this.rdbExpire180To360.Size = new System.Drawing.Size(116, 17);
            this.rdbExpire180To360.TabIndex = 21;
            this.rdbExpire180To360.Text = "انقضا 180 تا 365 روز";
            this.rdbExpire180To360.UseVisualStyleBackColor = true;
            // 
            // rdbExpire90To180
            // 
            this.rdbExpire90To180.AutoSize = true;
            this.rdbExpire90To180.Location = new System.Drawing.Point(190, 64);
            this.rdbExpire90To180.Name = "rdbExpire90To180";
            this.rdbExpire90To180.Size = new System.Drawing.Size(110, 17);
            this.rdbExpire90To180.TabIndex = 20;
            this.rdbExpire90To180.Text = "انقضا 90 تا 180 روز";
            this.rdbExpire90To180.UseVisualStyleBackColor = true;
            // 
            // rdbExpire60To90
            // 
            this.rdbExpire60To90.AutoSize = true;
            this.rdbExpire60To90.Location = new System.Drawing.Point(356, 64);
            this.rdbExpire60To90.Name = "rdbExpire60To90";
            this.rdbExpire60To90.Size = new System.Drawing.Size(104, 17);
            this.rdbExpire60To90.TabIndex = 19;
            this.rdbExpire60To90.Text = "انقضا 60 تا 90 روز";
            this.rdbExpire60To90.UseVisualStyleBackColor = true;
            // 
            // rdbExpire60
            // 
            this.rdbExpire60.AutoSize = true;
            this.rdbExpire60.Location = new System.Drawing.Point(519, 64);
            this.rdbExpire60.Name = "rdbExpire60";
            this.rdbExpire60.Size = new System.Drawing.Size(95, 17);
            this.rdbExpire60.TabIndex = 18;
            this.rdbExpire60.Text = "انقضا زیر 60 روز";
            this.rdbExpire60.UseVisualStyleBackColor = true;
            // 
            // rdbAllSupplier
            // 
            this.rdbAllSupplier.AutoSize = true;
            this.rdbAllSupplier.Location = new System.Drawing.Point(13, 43);
            this.rdbAllSupplier.Name = "rdbAllSupplier";
            this.rdbAllSupplier.Size = new System.Drawing.Size(148, 17);
            this.rdbAllSupplier.TabIndex = 17;
            this.rdbAllSupplier.Text = "تمامی کالاهای تامین کننده";
            this.rdbAllSupplier.UseVisualStyleBackColor = true;
            // 
            // rdbAllOrder
            // 
            this.rdbAllOrder.AutoSize = true;
            this.rdbAllOrder.Location = new System.Drawing.Point(296, 43);
            this.rdbAllOrder.Name = "rdbAllOrder";
            this.rdbAllOrder.Size = new System.Drawing.Size(123, 17);
            this.rdbAllOrder.TabIndex = 16;
            this.rdbAllOrder.Text = "تمامی کالاهای فاکتور";
            this.rdbAllOrder.UseVisualStyleBackColor = true;
            // 
            // rdbRowGoodCode
            // 
            this.rdbRowGoodCode.AutoSize = true;
            this.rdbRowGoodCode.Checked = true;
            this.rdbRowGoodCode.Location = new System.Drawing.Point(662, 41);
            this.rdbRowGoodCode.Name = "rdbRowGoodCode";
            this.rdbRowGoodCode.Size = new System.Drawing.Size(67, 17);
            this.rdbRowGoodCode.TabIndex = 15;
            this.rdbRowGoodCode.TabStop = true;
            this.rdbRowGoodCode.Text = "سطر کالا";
            this.rdbRowGoodCode.UseVisualStyleBackColor = true;
            // 
            // txtPaymentB
            // 
            this.txtPaymentB.Location = new System.Drawing.Point(396, 12);
            this.txtPaymentB.Name = "txtPaymentB";
            this.txtPaymentB.Size = new System.Drawing.Size(10, 21);
            this.txtPaymentB.TabIndex = 12;
            this.txtPaymentB.Visible = false;
            this.txtPaymentB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(116, 20);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(83, 13);
            this.label4.TabIndex = 10;
            this.label4.Text = "بخشنامه فروش:";
            // 
            // txtPaymentA
            // 
            this.txtPaymentA.Location = new System.Drawing.Point(6, 16);
            this.txtPaymentA.Name = "txtPaymentA";
            this.txtPaymentA.Size = new System.Drawing.Size(105, 21);
            this.txtPaymentA.TabIndex = 4;
            this.txtPaymentA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.txtPercentB);
            this.groupBox4.Controls.Add(this.label2);
            this.groupBox4.Controls.Add(this.txtPercentA);
            this.groupBox4.Controls.Add(this.chkPercent);
            this.groupBox4.Location = new System.Drawing.Point(6, 132);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(753, 45);
            this.groupBox4.TabIndex = 13;
            this.groupBox4.TabStop = false;
            // 
            // txtPercentB
            // 
            this.txtPercentB.Location = new System.Drawing.Point(409, 16);
            this.txtPercentB.Name = "txtPercentB";
            this.txtPercentB.Size = new System.Drawing.Size(10, 21);
            this.txtPercentB.TabIndex = 12;
            this.txtPercentB.Visible = false;
            this.txtPercentB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(116, 18);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(83, 13);
            this.label2.TabIndex = 10;
            this.label2.Text = "بخشنامه فروش:";
            // 
            // txtPercentA
            // 
            this.txtPercentA.Location = new System.Drawing.Point(6, 15);
            this.txtPercentA.Name = "txtPercentA";
            this.txtPercentA.Size = new System.Drawing.Size(105, 21);
            this.txtPercentA.TabIndex = 4;
            this.txtPercentA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox6
            // 
            this.groupBox6.Controls.Add(this.radButton1);
            this.groupBox6.Controls.Add(this.groupBox1);
            this.groupBox6.Controls.Add(this.groupBox2);
            this.groupBox6.Controls.Add(this.groupBox3);
            this.groupBox6.Controls.Add(this.groupBox4);
            this.groupBox6.Location = new System.Drawing.Point(6, 5);
            this.groupBox6.Name = "groupBox6";
            this.groupBox6.Size = new System.Drawing.Size(765, 319);
            this.groupBox6.TabIndex = 18;
            this.groupBox6.TabStop = false;
            // 
            // radButton1
            // 
            this.radButton1.Image = global::ZenriRia.Properties.Resources.plus;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(6, 277);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(177, 35);
            this.radButton1.TabIndex = 16;
            this.radButton1.Text = "اضافه به لیست";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.uiButton1_Click);
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.gridPrize);
            this.panel1.Location = new System.Drawing.Point(6, 344);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(765, 212);
            this.panel1.TabIndex = 19;
            // 
            // gridPrize
            // 
            this.gridPrize.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridPrize.AlternatingColors = true;
            this.gridPrize.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridPrize.ContextMenuStrip = this.contextMenuStrip1;
            gridPrize_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridPrize_DesignTimeLayout_Reference_0.Instance")));
            gridPrize_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridPrize_DesignTimeLayout_Reference_0});
            gridPrize_DesignTimeLayout.LayoutString = resources.GetString("gridPrize_DesignTimeLayout.LayoutString");
            this.gridPrize.DesignTimeLayout = gridPrize_DesignTimeLayout;
            this.gridPrize.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPrize.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridPrize.GroupByBoxVisible = false;
            this.gridPrize.Location = new System.Drawing.Point(0, 0);
            this.gridPrize.Name = "gridPrize";
            this.gridPrize.Size = new System.Drawing.Size(765, 212);
            this.gridPrize.TabIndex = 13;
            this.gridPrize.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridPrize_LinkClicked);
            // 
            // contextMenuStrip1
            // 
            this.contextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.حذفازلیستToolStripMenuItem,
            this.پیشفرضToolStripMenuItem});
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.Size = new System.Drawing.Size(146, 48);
            // 
            // حذفازلیستToolStripMenuItem
            // 
            this.حذفازلیستToolStripMenuItem.Font = new System.Drawing.Font("Tahoma", 9F);
            this.حذفازلیستToolStripMenuItem.Name = "حذفازلیستToolStripMenuItem";
            this.حذفازلیستToolStripMenuItem.Size = new System.Drawing.Size(145, 22);
            this.حذفازلیستToolStripMenuItem.Text = "حذف از لیست";
            this.حذفازلیستToolStripMenuItem.Click += new System.EventHandler(this.حذفازلیستToolStripMenuItem_Click);
            // 
            // پیشفرضToolStripMenuItem
            // 
            this.پیشفرضToolStripMenuItem.Name = "پیشفرضToolStripMenuItem";
            this.پیشفرضToolStripMenuItem.Size = new System.Drawing.Size(145, 22);
            this.پیشفرضToolStripMenuItem.Text = "پیش فرض";
            this.پیشفرضToolStripMenuItem.Click += new System.EventHandler(this.پیشفرضToolStripMenuItem_Click);
            // 
            // radButton7
            // 
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(12, 562);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(177, 35);
            this.radButton7.TabIndex = 23;
            this.radButton7.Text = "خروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new System.EventHandler(this.uiButton2_Click);
            // 
            // UCProd
            // 
            this.UCProd.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.UCProd.ID = "-1";
            this.UCProd.IsContinuGoodCode = false;
            this.UCProd.IsGroup = false;
            this.UCProd.Location = new System.Drawing.Point(345, 43);
            this.UCProd.MultiSelect = false;
            this.UCProd.Name = "UCProd";
            this.UCProd.ShowInfo = false;
            this.UCProd.ShowNavigat = false;
            this.UCProd.Size = new System.Drawing.Size(319, 22);
            this.UCProd.StrWhere = "";
            this.UCProd.TabIndex = 18;
            this.UCProd.TableName = UCSelector.TableMainName.Product;
            this.UCProd.txtIDReadOnly = false;
            this.UCProd.Value = "";
            // 
            // FrmPromotionPrizeSelectiveEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.ClientSize = new System.Drawing.Size(775, 602);
            this.ControlBox = false;
            this.Controls.Add(this.radButton7);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.groupBox6);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmPromotionPrizeSelectiveEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "تعریف جایزه اعطایی";
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            this.groupBox6.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).EndInit();
            this.contextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.CheckBox chkAmount;
        private System.Windows.Forms.CheckBox chkQty;
        private System.Windows.Forms.CheckBox chkPercent;
        private System.Windows.Forms.CheckBox chkPayment;
        private System.Windows.Forms.TextBox txtAmountA;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtQtyA;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtPaymentA;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtPercentA;
        private UCSelector UCProd;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.Panel panel1;
        private Janus.Windows.GridEX.GridEX gridPrize;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
        private System.Windows.Forms.ToolStripMenuItem حذفازلیستToolStripMenuItem;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton radButton1;
        private System.Windows.Forms.ToolStripMenuItem پیشفرضToolStripMenuItem;
        private System.Windows.Forms.TextBox txtAmountB;
        private System.Windows.Forms.TextBox txtQtyB;
        private System.Windows.Forms.TextBox txtPercentB;
        private System.Windows.Forms.TextBox txtPaymentB;
        private System.Windows.Forms.RadioButton rdbAllSupplier;
        private System.Windows.Forms.RadioButton rdbAllOrder;
        private System.Windows.Forms.RadioButton rdbRowGoodCode;
        private System.Windows.Forms.RadioButton rdbQty;
        private System.Windows.Forms.RadioButton rdbPer;
        private System.Windows.Forms.RadioButton rdbExpire60;
        private System.Windows.Forms.RadioButton rdbExpire90To180;
        private System.Windows.Forms.RadioButton rdbExpire60To90;
        private System.Windows.Forms.RadioButton rdbExpire180To360;
        private System.Windows.Forms.RadioButton rdbExpire30;
    }
}
