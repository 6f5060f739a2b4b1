namespace ZenriRia.DistributionSystem.Reports.Stock
{
    public partial class FrmStockGoodTrans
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

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridBasket_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmStockGoodTrans));
            radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            rdbDay = new System.Windows.Forms.RadioButton();
            rdbDetail = new System.Windows.Forms.RadioButton();
            lblProdName = new System.Windows.Forms.Label();
            lblProdID = new System.Windows.Forms.Label();
            lblStockName = new System.Windows.Forms.Label();
            lblStockID = new System.Windows.Forms.Label();
            radButton7 = new Telerik.WinControls.UI.RadButton();
            label1 = new System.Windows.Forms.Label();
            label3 = new System.Windows.Forms.Label();
            gridBasket = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)radGroupBox1).BeginInit();
            radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)radButton7).BeginInit();
            ((System.ComponentModel.ISupportInitialize)gridBasket).BeginInit();
            SuspendLayout();
            // 
            // radGroupBox1
            // 
            radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
            radGroupBox1.BackColor = System.Drawing.Color.LightSkyBlue;
            radGroupBox1.Controls.Add(rdbDay);
            radGroupBox1.Controls.Add(rdbDetail);
            radGroupBox1.Controls.Add(lblProdName);
            radGroupBox1.Controls.Add(lblProdID);
            radGroupBox1.Controls.Add(lblStockName);
            radGroupBox1.Controls.Add(lblStockID);
            radGroupBox1.Controls.Add(radButton7);
            radGroupBox1.Controls.Add(label1);
            radGroupBox1.Controls.Add(label3);
            radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Far;
            radGroupBox1.HeaderText = "مشخصات ";
            radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radGroupBox1.Location = new System.Drawing.Point(0, 0);
            radGroupBox1.Name = "radGroupBox1";
            radGroupBox1.Size = new System.Drawing.Size(705, 117);
            radGroupBox1.TabIndex = 3;
            radGroupBox1.Text = "مشخصات ";
            radGroupBox1.ThemeName = "ControlDefault";
            // 
            // rdbDay
            // 
            rdbDay.AutoSize = true;
            rdbDay.Location = new System.Drawing.Point(415, 92);
            rdbDay.Name = "rdbDay";
            rdbDay.Size = new System.Drawing.Size(133, 17);
            rdbDay.TabIndex = 35;
            rdbDay.Text = "به تفکیک روز و نوع سند";
            rdbDay.UseVisualStyleBackColor = true;
            rdbDay.CheckedChanged += rdbDay_CheckedChanged;
            // 
            // rdbDetail
            // 
            rdbDetail.AutoSize = true;
            rdbDetail.Checked = true;
            rdbDetail.Location = new System.Drawing.Point(581, 92);
            rdbDetail.Name = "rdbDetail";
            rdbDetail.Size = new System.Drawing.Size(91, 17);
            rdbDetail.TabIndex = 34;
            rdbDetail.TabStop = true;
            rdbDetail.Text = "به تفکیک سند";
            rdbDetail.UseVisualStyleBackColor = true;
            // 
            // lblProdName
            // 
            lblProdName.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            lblProdName.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            lblProdName.ForeColor = System.Drawing.Color.Black;
            lblProdName.Location = new System.Drawing.Point(241, 59);
            lblProdName.Name = "lblProdName";
            lblProdName.Size = new System.Drawing.Size(315, 21);
            lblProdName.TabIndex = 33;
            lblProdName.Text = ". . .";
            lblProdName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblProdID
            // 
            lblProdID.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            lblProdID.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            lblProdID.ForeColor = System.Drawing.Color.Black;
            lblProdID.Location = new System.Drawing.Point(566, 59);
            lblProdID.Name = "lblProdID";
            lblProdID.Size = new System.Drawing.Size(77, 21);
            lblProdID.TabIndex = 32;
            lblProdID.Text = ". . .";
            lblProdID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblStockName
            // 
            lblStockName.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            lblStockName.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            lblStockName.ForeColor = System.Drawing.Color.Black;
            lblStockName.Location = new System.Drawing.Point(241, 28);
            lblStockName.Name = "lblStockName";
            lblStockName.Size = new System.Drawing.Size(315, 21);
            lblStockName.TabIndex = 31;
            lblStockName.Text = ". . .";
            lblStockName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // lblStockID
            // 
            lblStockID.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            lblStockID.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            lblStockID.ForeColor = System.Drawing.Color.Black;
            lblStockID.Location = new System.Drawing.Point(566, 28);
            lblStockID.Name = "lblStockID";
            lblStockID.Size = new System.Drawing.Size(77, 21);
            lblStockID.TabIndex = 30;
            lblStockID.Text = ". . .";
            lblStockID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // radButton7
            // 
            radButton7.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            radButton7.Image = Properties.Resources.cancel;
            radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            radButton7.Location = new System.Drawing.Point(11, 72);
            radButton7.Name = "radButton7";
            radButton7.Size = new System.Drawing.Size(174, 37);
            radButton7.TabIndex = 29;
            radButton7.Text = "خروج";
            radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            radButton7.ThemeName = "Breeze";
            radButton7.Click += radButton7_Click;
            // 
            // label1
            // 
            label1.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label1.AutoSize = true;
            label1.ForeColor = System.Drawing.Color.Black;
            label1.Location = new System.Drawing.Point(651, 64);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(29, 13);
            label1.TabIndex = 6;
            label1.Text = "کالا :";
            // 
            // label3
            // 
            label3.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            label3.AutoSize = true;
            label3.ForeColor = System.Drawing.Color.Black;
            label3.Location = new System.Drawing.Point(651, 33);
            label3.Name = "label3";
            label3.Size = new System.Drawing.Size(31, 13);
            label3.TabIndex = 5;
            label3.Text = "انبار :";
            // 
            // gridBasket
            // 
            gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            gridBasket.AlternatingColors = true;
            gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridBasket_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridBasket_DesignTimeLayout_Reference_0.Instance")));
            gridBasket_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] { gridBasket_DesignTimeLayout_Reference_0 });
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            gridBasket.Font = new System.Drawing.Font("Tahoma", 9F);
            gridBasket.GroupByBoxVisible = false;
            gridBasket.Location = new System.Drawing.Point(0, 117);
            gridBasket.Name = "gridBasket";
            gridBasket.Size = new System.Drawing.Size(705, 336);
            gridBasket.TabIndex = 13;
            gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            // 
            // FrmStockGoodTrans
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(705, 453);
            ControlBox = false;
            Controls.Add(gridBasket);
            Controls.Add(radGroupBox1);
            Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            Name = "FrmStockGoodTrans";
            RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "تراکنش کالا در انبار";
            ((System.ComponentModel.ISupportInitialize)radGroupBox1).EndInit();
            radGroupBox1.ResumeLayout(false);
            radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)radButton7).EndInit();
            ((System.ComponentModel.ISupportInitialize)gridBasket).EndInit();
            ResumeLayout(false);

        }

        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private System.Windows.Forms.Label lblProdName;
        private System.Windows.Forms.Label lblProdID;
        private System.Windows.Forms.Label lblStockName;
        private System.Windows.Forms.Label lblStockID;
        Telerik.WinControls.UI.RadButton radButton7;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label3;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private System.Windows.Forms.RadioButton rdbDay;
        private System.Windows.Forms.RadioButton rdbDetail;
        #endregion
    }
}
