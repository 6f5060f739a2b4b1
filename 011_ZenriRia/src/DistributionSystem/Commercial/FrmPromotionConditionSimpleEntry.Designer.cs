namespace ZenriRia.DistributionSystem.Commercial
{
    partial class FrmPromotionConditionSimpleEntry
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
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmPromotionConditionSimpleEntry));
            this.panel1 = new System.Windows.Forms.Panel();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.panel2 = new System.Windows.Forms.Panel();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.panel1.SuspendLayout();
            this.panel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.label2);
            this.panel1.Controls.Add(this.label1);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Location = new System.Drawing.Point(0, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(917, 49);
            this.panel1.TabIndex = 0;
            // 
            // label2
            // 
            this.label2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.label2.Location = new System.Drawing.Point(3, 10);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(863, 26);
            this.label2.TabIndex = 1;
            this.label2.Text = "توجه : در این فرم صرفا جوایز خطی قابل ثبت می باشد (حتی جوایز خطی پلکانی - پلکانی انتخابی و کالاهایی که جایزه اعطایی از یک کالای دیگر می باشد را نیز با روال قبلی بایستی ثبت نمایید)";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Yellow;
            this.label1.Image = global::ZenriRia.Properties.Resources._1434297714_Edit_24x24;
            this.label1.Location = new System.Drawing.Point(872, 7);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(32, 32);
            this.label1.TabIndex = 0;
            // 
            // panel2
            // 
            this.panel2.BackColor = System.Drawing.SystemColors.GradientActiveCaption;
            this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel2.Controls.Add(this.radButton7);
            this.panel2.Controls.Add(this.btnOk);
            this.panel2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel2.Location = new System.Drawing.Point(0, 447);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(917, 56);
            this.panel2.TabIndex = 1;
            // 
            // radButton7
            // 
            this.radButton7.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(117, 3);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(334, 45);
            this.radButton7.TabIndex = 26;
            this.radButton7.Text = "خروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.btnOk.Image = global::ZenriRia.Properties.Resources.ok;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(461, 3);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(316, 45);
            this.btnOk.TabIndex = 25;
            this.btnOk.Text = "تایید";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // gridBasket
            // 
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LightYellow;
            gridBasket_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance");
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridBasket_DesignTimeLayout_Reference_0});
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(0, 49);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(917, 398);
            this.gridBasket.TabIndex = 13;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridBasket_LoadingRow);
            // 
            // FrmPromotionConditionSimpleEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(917, 503);
            this.ControlBox = false;
            this.Controls.Add(this.gridBasket);
            this.Controls.Add(this.panel2);
            this.Controls.Add(this.panel1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmPromotionConditionSimpleEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "تعریف جوایز خطی";
            this.panel1.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label2;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
    }
}
