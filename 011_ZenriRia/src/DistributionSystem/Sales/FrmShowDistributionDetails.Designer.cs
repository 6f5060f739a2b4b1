namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmShowDistributionDetails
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
            Janus.Windows.GridEX.GridEXLayout gridDistributDoc_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmShowDistributionDetails));
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.panel1 = new System.Windows.Forms.Panel();
            this.gridDistributDoc = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridDistributDoc)).BeginInit();
            this.SuspendLayout();
            // 
            // radButton7
            // 
            this.radButton7.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radButton7.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(0, 0);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(1065, 48);
            this.radButton7.TabIndex = 36;
            this.radButton7.Text = "خــــــــــــــــــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click_1);
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.radButton7);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel1.Location = new System.Drawing.Point(0, 492);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(1065, 48);
            this.panel1.TabIndex = 21;
            // 
            // gridDistributDoc
            // 
            this.gridDistributDoc.AlternatingColors = true;
            this.gridDistributDoc.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridDistributDoc_DesignTimeLayout.LayoutString = resources.GetString("gridDistributDoc_DesignTimeLayout.LayoutString");
            this.gridDistributDoc.DesignTimeLayout = gridDistributDoc_DesignTimeLayout;
            this.gridDistributDoc.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridDistributDoc.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridDistributDoc.GroupByBoxVisible = false;
            this.gridDistributDoc.Location = new System.Drawing.Point(0, 0);
            this.gridDistributDoc.Name = "gridDistributDoc";
            this.gridDistributDoc.Size = new System.Drawing.Size(1065, 492);
            this.gridDistributDoc.TabIndex = 40;
            this.gridDistributDoc.CellUpdated += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridDistributDoc_CellUpdated);
            // 
            // FrmShowDistributionDetails
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1065, 540);
            this.ControlBox = false;
            this.Controls.Add(this.gridDistributDoc);
            this.Controls.Add(this.panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmShowDistributionDetails";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "مشاهده جزئیات ";
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridDistributDoc)).EndInit();
            this.ResumeLayout(false);

        }

        private Telerik.WinControls.UI.RadButton radButton7;
        private System.Windows.Forms.Panel panel1;
        private Janus.Windows.GridEX.GridEX gridDistributDoc;
    }
}
