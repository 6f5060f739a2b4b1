namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmShowPromotion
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
            Janus.Windows.GridEX.GridEXLayout gridCondition_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmShowPromotion));
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.Image");
            Janus.Windows.GridEX.GridEXLayout gridPrize_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridPrize_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.Image");
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridCondition = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox3 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridPrize = new Janus.Windows.GridEX.GridEX();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCondition)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).BeginInit();
            this.radGroupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.gridCondition);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(849, 133);
            this.radGroupBox1.TabIndex = 20;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "Breeze";
            // 
            // gridCondition
            // 
            this.gridCondition.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridCondition.AlternatingColors = true;
            this.gridCondition.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            gridCondition_DesignTimeLayout.LayoutString = resources.GetString("gridCondition_DesignTimeLayout.LayoutString");
            this.gridCondition.DesignTimeLayout = gridCondition_DesignTimeLayout;
            this.gridCondition.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCondition.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.gridCondition.GroupByBoxVisible = false;
            this.gridCondition.Location = new System.Drawing.Point(2, 18);
            this.gridCondition.Name = "gridCondition";
            this.gridCondition.Size = new System.Drawing.Size(845, 113);
            this.gridCondition.TabIndex = 1;
            this.gridCondition.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.gridCondition.CurrentCellChanged += new System.EventHandler(this.gridCondition_CurrentCellChanged);
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox2.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox2.Controls.Add(this.gridBasket);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "منوی ابزار";
            this.radGroupBox2.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox2.Location = new System.Drawing.Point(0, 133);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(849, 145);
            this.radGroupBox2.TabIndex = 21;
            this.radGroupBox2.Text = "منوی ابزار";
            this.radGroupBox2.ThemeName = "Breeze";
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
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(2, 18);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(845, 125);
            this.gridBasket.TabIndex = 13;
            this.gridBasket.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // radGroupBox3
            // 
            this.radGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox3.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox3.Controls.Add(this.gridPrize);
            this.radGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox3.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox3.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox3.HeaderText = "منوی ابزار";
            this.radGroupBox3.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox3.Location = new System.Drawing.Point(0, 278);
            this.radGroupBox3.Name = "radGroupBox3";
            this.radGroupBox3.Size = new System.Drawing.Size(849, 200);
            this.radGroupBox3.TabIndex = 22;
            this.radGroupBox3.Text = "منوی ابزار";
            this.radGroupBox3.ThemeName = "Breeze";
            // 
            // gridPrize
            // 
            this.gridPrize.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridPrize.AlternatingColors = true;
            this.gridPrize.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridPrize_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridPrize_DesignTimeLayout_Reference_0.Instance")));
            gridPrize_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridPrize_DesignTimeLayout_Reference_0});
            gridPrize_DesignTimeLayout.LayoutString = resources.GetString("gridPrize_DesignTimeLayout.LayoutString");
            this.gridPrize.DesignTimeLayout = gridPrize_DesignTimeLayout;
            this.gridPrize.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPrize.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.gridPrize.GroupByBoxVisible = false;
            this.gridPrize.Location = new System.Drawing.Point(2, 18);
            this.gridPrize.Name = "gridPrize";
            this.gridPrize.Size = new System.Drawing.Size(845, 180);
            this.gridPrize.TabIndex = 14;
            this.gridPrize.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // radButton7
            // 
            this.radButton7.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(0, 478);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(849, 34);
            this.radButton7.TabIndex = 25;
            this.radButton7.Text = "خروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // FrmShowPromotion
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(849, 512);
            this.ControlBox = false;
            this.Controls.Add(this.radGroupBox3);
            this.Controls.Add(this.radGroupBox2);
            this.Controls.Add(this.radGroupBox1);
            this.Controls.Add(this.radButton7);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmShowPromotion";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "جایزه فعال";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCondition)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox3)).EndInit();
            this.radGroupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridPrize)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            this.ResumeLayout(false);
        }

        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private Janus.Windows.GridEX.GridEX gridCondition;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Janus.Windows.GridEX.GridEX gridPrize;
        private Telerik.WinControls.UI.RadButton radButton7;
    }
}
