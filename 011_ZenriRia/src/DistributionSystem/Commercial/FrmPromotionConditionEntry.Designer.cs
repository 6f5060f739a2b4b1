namespace ZenriRia.DistributionSystem.Commercial
{
    partial class FrmPromotionConditionEntry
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

        private System.Windows.Forms.GroupBox grpCondition;
        private System.Windows.Forms.GroupBox grpBasket;
        private System.Windows.Forms.GroupBox grpPrize;
        private Janus.Windows.GridEX.EditControls.EditBox txtConditionAmount;
        private System.Windows.Forms.RadioButton rdbVolume;
        private System.Windows.Forms.RadioButton rdbLine;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.RadioButton rdbAmount;
        private System.Windows.Forms.RadioButton rdbQty;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Janus.Windows.GridEX.GridEX gridPrize;
        private System.Windows.Forms.RadioButton rdbBasket;
        private System.Windows.Forms.RadioButton rdbSelective;
        private System.Windows.Forms.RadioButton rdbProd;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
        private System.Windows.Forms.ToolStripMenuItem حذفToolStripMenuItem;
        private System.Windows.Forms.ContextMenuStrip contextMenuStrip2;
        private System.Windows.Forms.ToolStripMenuItem حذفToolStripMenuItem1;
        private System.Windows.Forms.Label lblLevel;
        private System.Windows.Forms.Label label2;
        private Telerik.WinControls.UI.RadButton btnOk;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnNew;
        private Telerik.WinControls.UI.RadButton radButton2;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.RadioButton rdbBala;
        private System.Windows.Forms.RadioButton rdbHar;

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPromotionConditionEntry));
            Janus.Windows.GridEX.GridEXLayout gridPrize_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.grpCondition = new System.Windows.Forms.GroupBox();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.lblLevel = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.panel2 = new System.Windows.Forms.Panel();
            this.rdbBala = new System.Windows.Forms.RadioButton();
            this.rdbHar = new System.Windows.Forms.RadioButton();
            this.rdbAmount = new System.Windows.Forms.RadioButton();
            this.rdbQty = new System.Windows.Forms.RadioButton();
            this.txtConditionAmount = new Janus.Windows.GridEX.EditControls.EditBox();
            this.rdbVolume = new System.Windows.Forms.RadioButton();
            this.rdbLine = new System.Windows.Forms.RadioButton();
            this.grpBasket = new System.Windows.Forms.GroupBox();
            this.radButton2 = new Telerik.WinControls.UI.RadButton();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip2 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.حذفToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.grpPrize = new System.Windows.Forms.GroupBox();
            this.btnNew = new Telerik.WinControls.UI.RadButton();
            this.gridPrize = new Janus.Windows.GridEX.GridEX();
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.حذفToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.rdbBasket = new System.Windows.Forms.RadioButton();
            this.rdbSelective = new System.Windows.Forms.RadioButton();
            this.rdbProd = new System.Windows.Forms.RadioButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.grpCondition.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            this.panel1.SuspendLayout();
            this.panel2.SuspendLayout();
            this.grpBasket.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.contextMenuStrip2.SuspendLayout();
            this.grpPrize.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnNew)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).BeginInit();
            this.contextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            this.SuspendLayout();
            // 
            // grpCondition
            // 
            this.grpCondition.Controls.Add(this.btnOk);
            this.grpCondition.Controls.Add(this.lblLevel);
            this.grpCondition.Controls.Add(this.label2);
            this.grpCondition.Controls.Add(this.panel1);
            this.grpCondition.Controls.Add(this.rdbVolume);
            this.grpCondition.Controls.Add(this.rdbLine);
            this.grpCondition.Dock = System.Windows.Forms.DockStyle.Top;
            this.grpCondition.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.grpCondition.ForeColor = System.Drawing.Color.DarkMagenta;
            this.grpCondition.Location = new System.Drawing.Point(0, 0);
            this.grpCondition.Name = "grpCondition";
            this.grpCondition.Size = new System.Drawing.Size(958, 76);
            this.grpCondition.TabIndex = 0;
            this.grpCondition.TabStop = false;
            this.grpCondition.Text = "تعریف شروط";
            // 
            // btnOk
            // 
            this.btnOk.Image = global::ZenriRia.Properties.Resources.ok;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(6, 35);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(170, 34);
            this.btnOk.TabIndex = 25;
            this.btnOk.Text = "تایید";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.uiButton4_Click);
            // 
            // lblLevel
            // 
            this.lblLevel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblLevel.AutoSize = true;
            this.lblLevel.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.lblLevel.ForeColor = System.Drawing.Color.Crimson;
            this.lblLevel.Location = new System.Drawing.Point(843, 27);
            this.lblLevel.Name = "lblLevel";
            this.lblLevel.Size = new System.Drawing.Size(48, 29);
            this.lblLevel.TabIndex = 18;
            this.lblLevel.Text = ". . .";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.label2.ForeColor = System.Drawing.Color.Crimson;
            this.label2.Location = new System.Drawing.Point(891, 27);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(50, 29);
            this.label2.TabIndex = 17;
            this.label2.Text = "پله :";
            // 
            // panel1
            // 
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.panel2);
            this.panel1.Controls.Add(this.rdbAmount);
            this.panel1.Controls.Add(this.rdbQty);
            this.panel1.Controls.Add(this.txtConditionAmount);
            this.panel1.ForeColor = System.Drawing.Color.Black;
            this.panel1.Location = new System.Drawing.Point(183, 12);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(412, 58);
            this.panel1.TabIndex = 8;
            // 
            // panel2
            // 
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Controls.Add(this.rdbBala);
            this.panel2.Controls.Add(this.rdbHar);
            this.panel2.Location = new System.Drawing.Point(187, 1);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(146, 52);
            this.panel2.TabIndex = 10;
            // 
            // rdbBala
            // 
            this.rdbBala.AutoSize = true;
            this.rdbBala.Location = new System.Drawing.Point(11, 27);
            this.rdbBala.Name = "rdbBala";
            this.rdbBala.Size = new System.Drawing.Size(118, 17);
            this.rdbBala.TabIndex = 1;
            this.rdbBala.Text = "از مقدار ثابت (به بالا)";
            this.rdbBala.UseVisualStyleBackColor = true;
            // 
            // rdbHar
            // 
            this.rdbHar.AutoSize = true;
            this.rdbHar.Checked = true;
            this.rdbHar.Location = new System.Drawing.Point(26, 3);
            this.rdbHar.Name = "rdbHar";
            this.rdbHar.Size = new System.Drawing.Size(103, 17);
            this.rdbHar.TabIndex = 0;
            this.rdbHar.TabStop = true;
            this.rdbHar.Text = "به ازای ثابت (هر)";
            this.rdbHar.UseVisualStyleBackColor = true;
            // 
            // rdbAmount
            // 
            this.rdbAmount.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbAmount.AutoSize = true;
            this.rdbAmount.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.rdbAmount.ForeColor = System.Drawing.Color.Black;
            this.rdbAmount.Location = new System.Drawing.Point(353, 32);
            this.rdbAmount.Name = "rdbAmount";
            this.rdbAmount.Size = new System.Drawing.Size(49, 17);
            this.rdbAmount.TabIndex = 9;
            this.rdbAmount.Text = "ریالی";
            this.rdbAmount.UseVisualStyleBackColor = true;
            // 
            // rdbQty
            // 
            this.rdbQty.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbQty.AutoSize = true;
            this.rdbQty.Checked = true;
            this.rdbQty.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.rdbQty.ForeColor = System.Drawing.Color.Black;
            this.rdbQty.Location = new System.Drawing.Point(344, 6);
            this.rdbQty.Name = "rdbQty";
            this.rdbQty.Size = new System.Drawing.Size(58, 17);
            this.rdbQty.TabIndex = 8;
            this.rdbQty.TabStop = true;
            this.rdbQty.Text = "تعدادی";
            this.rdbQty.UseVisualStyleBackColor = true;
            // 
            // txtConditionAmount
            // 
            this.txtConditionAmount.Location = new System.Drawing.Point(8, 17);
            this.txtConditionAmount.Name = "txtConditionAmount";
            this.txtConditionAmount.Size = new System.Drawing.Size(169, 21);
            this.txtConditionAmount.TabIndex = 7;
            this.txtConditionAmount.TextChanged += new System.EventHandler(this.txtConditionAmount_TextChanged);
            this.txtConditionAmount.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtConditionAmount_KeyPress);
            // 
            // rdbVolume
            // 
            this.rdbVolume.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbVolume.AutoSize = true;
            this.rdbVolume.ForeColor = System.Drawing.Color.Black;
            this.rdbVolume.Location = new System.Drawing.Point(683, 46);
            this.rdbVolume.Name = "rdbVolume";
            this.rdbVolume.Size = new System.Drawing.Size(129, 17);
            this.rdbVolume.TabIndex = 6;
            this.rdbVolume.Text = "حجمی (مجموع فاکتور)";
            this.rdbVolume.UseVisualStyleBackColor = true;
            // 
            // rdbLine
            // 
            this.rdbLine.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbLine.AutoSize = true;
            this.rdbLine.Checked = true;
            this.rdbLine.ForeColor = System.Drawing.Color.Black;
            this.rdbLine.Location = new System.Drawing.Point(677, 20);
            this.rdbLine.Name = "rdbLine";
            this.rdbLine.Size = new System.Drawing.Size(135, 17);
            this.rdbLine.TabIndex = 4;
            this.rdbLine.TabStop = true;
            this.rdbLine.Text = "خطی (کالاهای انتخابی)";
            this.rdbLine.UseVisualStyleBackColor = true;
            // 
            // grpBasket
            // 
            this.grpBasket.BackColor = System.Drawing.Color.Transparent;
            this.grpBasket.Controls.Add(this.radButton2);
            this.grpBasket.Controls.Add(this.gridBasket);
            this.grpBasket.Dock = System.Windows.Forms.DockStyle.Top;
            this.grpBasket.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.grpBasket.ForeColor = System.Drawing.Color.DarkMagenta;
            this.grpBasket.Location = new System.Drawing.Point(0, 76);
            this.grpBasket.Name = "grpBasket";
            this.grpBasket.Size = new System.Drawing.Size(958, 148);
            this.grpBasket.TabIndex = 1;
            this.grpBasket.TabStop = false;
            this.grpBasket.Text = "تعریف کالاهای مشمول شرط";
            // 
            // radButton2
            // 
            this.radButton2.Image = global::ZenriRia.Properties.Resources.search;
            this.radButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton2.Location = new System.Drawing.Point(395, 16);
            this.radButton2.Name = "radButton2";
            this.radButton2.Size = new System.Drawing.Size(248, 25);
            this.radButton2.TabIndex = 17;
            this.radButton2.Text = "انتخاب کالا";
            this.radButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton2.ThemeName = "Breeze";
            this.radButton2.Click += new System.EventHandler(this.uiButton1_Click);
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridBasket.ContextMenuStrip = this.contextMenuStrip2;
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(3, 50);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(952, 95);
            this.gridBasket.TabIndex = 11;
            // 
            // contextMenuStrip2
            // 
            this.contextMenuStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.حذفToolStripMenuItem1});
            this.contextMenuStrip2.Name = "contextMenuStrip2";
            this.contextMenuStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip2.Size = new System.Drawing.Size(100, 26);
            // 
            // حذفToolStripMenuItem1
            // 
            this.حذفToolStripMenuItem1.Font = new System.Drawing.Font("Tahoma", 9F);
            this.حذفToolStripMenuItem1.Image = global::ZenriRia.Properties.Resources.delete;
            this.حذفToolStripMenuItem1.Name = "حذفToolStripMenuItem1";
            this.حذفToolStripMenuItem1.Size = new System.Drawing.Size(99, 22);
            this.حذفToolStripMenuItem1.Text = "حذف";
            this.حذفToolStripMenuItem1.Click += new System.EventHandler(this.حذفToolStripMenuItem1_Click);
            // 
            // grpPrize
            // 
            this.grpPrize.BackColor = System.Drawing.Color.Transparent;
            this.grpPrize.Controls.Add(this.btnNew);
            this.grpPrize.Controls.Add(this.gridPrize);
            this.grpPrize.Controls.Add(this.rdbBasket);
            this.grpPrize.Controls.Add(this.rdbSelective);
            this.grpPrize.Controls.Add(this.rdbProd);
            this.grpPrize.Dock = System.Windows.Forms.DockStyle.Top;
            this.grpPrize.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.grpPrize.ForeColor = System.Drawing.Color.DarkMagenta;
            this.grpPrize.Location = new System.Drawing.Point(0, 224);
            this.grpPrize.Name = "grpPrize";
            this.grpPrize.Size = new System.Drawing.Size(958, 280);
            this.grpPrize.TabIndex = 2;
            this.grpPrize.TabStop = false;
            this.grpPrize.Text = "تعریف جایزه اهدایی";
            // 
            // btnNew
            // 
            this.btnNew.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.btnNew.Image = global::ZenriRia.Properties.Resources.plus;
            this.btnNew.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnNew.Location = new System.Drawing.Point(435, 50);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(160, 35);
            this.btnNew.TabIndex = 17;
            this.btnNew.Text = "جدید";
            this.btnNew.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnNew.ThemeName = "Breeze";
            this.btnNew.Click += new System.EventHandler(this.uiButton3_Click);
            // 
            // gridPrize
            // 
            this.gridPrize.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridPrize.AlternatingColors = true;
            this.gridPrize.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridPrize.ContextMenuStrip = this.contextMenuStrip1;
            gridPrize_DesignTimeLayout.LayoutString = resources.GetString("gridPrize_DesignTimeLayout.LayoutString");
            this.gridPrize.DesignTimeLayout = gridPrize_DesignTimeLayout;
            this.gridPrize.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.gridPrize.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.gridPrize.GroupByBoxVisible = false;
            this.gridPrize.Location = new System.Drawing.Point(3, 94);
            this.gridPrize.Name = "gridPrize";
            this.gridPrize.Size = new System.Drawing.Size(952, 183);
            this.gridPrize.TabIndex = 12;
            // 
            // contextMenuStrip1
            // 
            this.contextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.حذفToolStripMenuItem});
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip1.Size = new System.Drawing.Size(100, 26);
            // 
            // حذفToolStripMenuItem
            // 
            this.حذفToolStripMenuItem.Font = new System.Drawing.Font("Tahoma", 9F);
            this.حذفToolStripMenuItem.Image = global::ZenriRia.Properties.Resources.delete;
            this.حذفToolStripMenuItem.Name = "حذفToolStripMenuItem";
            this.حذفToolStripMenuItem.Size = new System.Drawing.Size(99, 22);
            this.حذفToolStripMenuItem.Text = "حذف";
            this.حذفToolStripMenuItem.Click += new System.EventHandler(this.حذفToolStripMenuItem_Click);
            // 
            // rdbBasket
            // 
            this.rdbBasket.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbBasket.AutoSize = true;
            this.rdbBasket.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.rdbBasket.Location = new System.Drawing.Point(719, 69);
            this.rdbBasket.Name = "rdbBasket";
            this.rdbBasket.Size = new System.Drawing.Size(217, 17);
            this.rdbBasket.TabIndex = 9;
            this.rdbBasket.Text = "جایزه انتخابی از سبد کالا (انتخاب مشتری)";
            this.rdbBasket.UseVisualStyleBackColor = true;
            // 
            // rdbSelective
            // 
            this.rdbSelective.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbSelective.AutoSize = true;
            this.rdbSelective.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.rdbSelective.Location = new System.Drawing.Point(736, 43);
            this.rdbSelective.Name = "rdbSelective";
            this.rdbSelective.Size = new System.Drawing.Size(200, 17);
            this.rdbSelective.TabIndex = 8;
            this.rdbSelective.Text = "جایزه تعدادی یا ریالی (انتخاب مشتری)";
            this.rdbSelective.UseVisualStyleBackColor = true;
            // 
            // rdbProd
            // 
            this.rdbProd.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.rdbProd.AutoSize = true;
            this.rdbProd.Checked = true;
            this.rdbProd.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.rdbProd.Location = new System.Drawing.Point(750, 17);
            this.rdbProd.Name = "rdbProd";
            this.rdbProd.Size = new System.Drawing.Size(186, 17);
            this.rdbProd.TabIndex = 7;
            this.rdbProd.TabStop = true;
            this.rdbProd.Text = "جایزه خطی کالایی (به تعداد دلخواه)";
            this.rdbProd.UseVisualStyleBackColor = true;
            // 
            // radButton7
            // 
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(10, 508);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(186, 34);
            this.radButton7.TabIndex = 26;
            this.radButton7.Text = "خروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new System.EventHandler(this.uiButton2_Click);
            // 
            // FrmPromotionConditionEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.LightBlue;
            this.ClientSize = new System.Drawing.Size(958, 546);
            this.ControlBox = false;
            this.Controls.Add(this.radButton7);
            this.Controls.Add(this.grpPrize);
            this.Controls.Add(this.grpBasket);
            this.Controls.Add(this.grpCondition);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmPromotionConditionEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "تعریف شروط جایزه";
            this.grpCondition.ResumeLayout(false);
            this.grpCondition.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.panel2.ResumeLayout(false);
            this.panel2.PerformLayout();
            this.grpBasket.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.contextMenuStrip2.ResumeLayout(false);
            this.grpPrize.ResumeLayout(false);
            this.grpPrize.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.btnNew)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).EndInit();
            this.contextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}
