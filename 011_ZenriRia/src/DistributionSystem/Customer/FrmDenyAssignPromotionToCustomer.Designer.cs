namespace ZenriRia.DistributionSystem.Customer
{
    partial class FrmDenyAssignPromotionToCustomer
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

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridBatch_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmDenyAssignPromotionToCustomer));
            Janus.Windows.GridEX.GridEXLayout gridLog_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridLog_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.Image");
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.chkDenyCustomer = new System.Windows.Forms.CheckBox();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.cmbGroup = new System.Windows.Forms.ComboBox();
            this.label31 = new System.Windows.Forms.Label();
            this.ucCustomer = new UCSelector();
            this.label4 = new System.Windows.Forms.Label();
            this.gridBatch = new Janus.Windows.GridEX.GridEX();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.gridLog = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).BeginInit();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridLog)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.chkDenyCustomer);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Controls.Add(this.cmbGroup);
            this.radGroupBox1.Controls.Add(this.label31);
            this.radGroupBox1.Controls.Add(this.ucCustomer);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1076, 83);
            this.radGroupBox1.TabIndex = 16;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // chkDenyCustomer
            // 
            this.chkDenyCustomer.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkDenyCustomer.AutoSize = true;
            this.chkDenyCustomer.Location = new System.Drawing.Point(657, 56);
            this.chkDenyCustomer.Name = "chkDenyCustomer";
            this.chkDenyCustomer.Size = new System.Drawing.Size(98, 17);
            this.chkDenyCustomer.TabIndex = 68;
            this.chkDenyCustomer.Text = "مشتریان ممنوع";
            this.chkDenyCustomer.UseVisualStyleBackColor = true;
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(321, 25);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(152, 49);
            this.radButton7.TabIndex = 67;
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
            this.btnOk.Location = new System.Drawing.Point(490, 25);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(150, 49);
            this.btnOk.TabIndex = 66;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // cmbGroup
            // 
            this.cmbGroup.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmbGroup.FormattingEnabled = true;
            this.cmbGroup.Location = new System.Drawing.Point(762, 53);
            this.cmbGroup.Name = "cmbGroup";
            this.cmbGroup.Size = new System.Drawing.Size(238, 21);
            this.cmbGroup.TabIndex = 65;
            // 
            // label31
            // 
            this.label31.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label31.AutoSize = true;
            this.label31.ForeColor = System.Drawing.Color.Black;
            this.label31.Location = new System.Drawing.Point(1004, 57);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(37, 13);
            this.label31.TabIndex = 64;
            this.label31.Text = "طبقه :";
            // 
            // ucCustomer
            // 
            this.ucCustomer.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucCustomer.ID = "-1";
            this.ucCustomer.IsContinuGoodCode = false;
            this.ucCustomer.IsGroup = false;
            this.ucCustomer.Location = new System.Drawing.Point(657, 25);
            this.ucCustomer.MultiSelect = false;
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.ShowInfo = false;
            this.ucCustomer.ShowNavigat = false;
            this.ucCustomer.Size = new System.Drawing.Size(343, 22);
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TabIndex = 32;
            this.ucCustomer.TableName = UCSelector.TableMainName.CustomerForSale;
            this.ucCustomer.txtIDReadOnly = false;
            this.ucCustomer.Value = "";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(1004, 30);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(51, 13);
            this.label4.TabIndex = 29;
            this.label4.Text = "مشتری :";
            // 
            // gridBatch
            // 
            this.gridBatch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBatch.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridBatch_DesignTimeLayout.LayoutString = resources.GetString("gridBatch_DesignTimeLayout.LayoutString");
            this.gridBatch.DesignTimeLayout = gridBatch_DesignTimeLayout;
            this.gridBatch.Dock = System.Windows.Forms.DockStyle.Right;
            this.gridBatch.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridBatch.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridBatch.GroupByBoxVisible = false;
            this.gridBatch.Location = new System.Drawing.Point(403, 83);
            this.gridBatch.Name = "gridBatch";
            this.gridBatch.Size = new System.Drawing.Size(673, 380);
            this.gridBatch.TabIndex = 17;
            this.gridBatch.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridBatch_LoadingRow);
            this.gridBatch.CurrentCellChanged += new System.EventHandler(this.gridBatch_CurrentCellChanged);
            this.gridBatch.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridBatch_LinkClicked);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.gridLog);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.groupBox1.Location = new System.Drawing.Point(0, 83);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(403, 380);
            this.groupBox1.TabIndex = 18;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "تاریخچه";
            // 
            // gridLog
            // 
            this.gridLog.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridLog.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridLog_DesignTimeLayout_Reference_0.Instance = resources.GetObject("gridLog_DesignTimeLayout_Reference_0.Instance");
            gridLog_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridLog_DesignTimeLayout_Reference_0});
            gridLog_DesignTimeLayout.LayoutString = resources.GetString("gridLog_DesignTimeLayout.LayoutString");
            this.gridLog.DesignTimeLayout = gridLog_DesignTimeLayout;
            this.gridLog.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridLog.GroupByBoxVisible = false;
            this.gridLog.Location = new System.Drawing.Point(3, 17);
            this.gridLog.Name = "gridLog";
            this.gridLog.Size = new System.Drawing.Size(397, 360);
            this.gridLog.TabIndex = 19;
            this.gridLog.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridLog_LinkClicked);
            // 
            // FrmDenyAssignPromotionToCustomer
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1076, 463);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.gridBatch);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmDenyAssignPromotionToCustomer";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "مدیریت ممنوعیت دریافت جایزه ";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).EndInit();
            this.groupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridLog)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private UCSelector ucCustomer;
        private System.Windows.Forms.Label label4;
        private Janus.Windows.GridEX.GridEX gridBatch;
        private System.Windows.Forms.ComboBox cmbGroup;
        private System.Windows.Forms.Label label31;
        private System.Windows.Forms.GroupBox groupBox1;
        private Janus.Windows.GridEX.GridEX gridLog;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private System.Windows.Forms.CheckBox chkDenyCustomer;
    }
}
