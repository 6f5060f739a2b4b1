/*
 * A preview form shows return lines and promotional return lines in two read-only grids. On
 * confirmation it sends both tables, plus a third return table and header values, to the stored
 * procedure S_InsertFactReturnNew in one call. The caller must set DtProd, DtProdPro, DtRet,
 * InidBase, FactNo, FactYear, TGCode and Desc before the user presses confirm. After the form
 * closes, the caller reads ok to learn whether the insert succeeded.
 */
using System;
using ZenriRia.SecurityManager;
using Microsoft.VisualBasic;
using ZenriRia.Reports;
using System.Data;
using System.Windows.Forms;


namespace ZenriRia.DistributionSystem.Sales
{
    public class FrmConfirmFactReturn : Form
    {

        public FrmConfirmFactReturn()
        {
            InitializeComponent();
            this.Load += new System.EventHandler(this.FrmConfirmFactReturn_Load);
        }

        /// <summary>
        /// Write-only setter: the same DataTable is kept for submission and bound to the grid, so
        /// the grid shows exactly what is sent.
        /// </summary>
        public DataTable DtProd
        {
            set { dtprod = value; gridProd.DataSource = value; }
        }
        public DataTable DtProdPro
        {
            set { dtprodpro = value; gridPromotion.DataSource = value; }
        }

        public DataTable DtRet { get; set; }
        public int InidBase { get; set; }
        public int FactNo { get; set; }
        public int FactYear { get; set; }
        public int TGCode { get; set; }
        public string Desc { get; set; }
        /// <summary>
        /// Stays at its default false unless the stored procedure reports success; both button
        /// handlers set it right after calling Close().
        /// </summary>
        public bool ok { get; set; }
        void FrmConfirmFactReturn_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Cancel handler: closes without saving and marks the result as not confirmed.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
            ok = false;
        }

        private System.ComponentModel.IContainer components = null;
        private DataTable dtprod;
        private DataTable dtprodpro;
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            DialogResult d = MessageBox.Show("آیا برای ثبت مطمئن هستید؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (d == DialogResult.No)
                return;

            // The loop fills all 11 slots with new parameter objects, so the index assignments
            // below never hit a null entry.
            var paramsToPass = new System.Data.SqlClient.SqlParameter[11];
            for (int i = 0; i < paramsToPass.Length; i++)
                paramsToPass[i] = new System.Data.SqlClient.SqlParameter();

            // Structured parameters pass the DataTable as a table-valued parameter; its columns
            // must match the database type named in TypeName.
            paramsToPass[0].Value = dtprod;
            paramsToPass[0].ParameterName = "@dtProdReturn";
            paramsToPass[0].SqlDbType = SqlDbType.Structured;
            paramsToPass[0].TypeName = "dbo.GoodBatchReturn";
            paramsToPass[1].Value = InidBase;
            paramsToPass[1].ParameterName = "@InidBase";
            paramsToPass[1].SqlDbType = SqlDbType.Int;
            paramsToPass[2].Value = JMPUB.Pub1.MyUserCode;
            paramsToPass[2].ParameterName = "@UserCode";
            paramsToPass[2].SqlDbType = SqlDbType.Int;
            // @OK is an output; this starting value is overwritten by whatever the procedure
            // assigns.
            paramsToPass[3].Value = 0;
            paramsToPass[3].ParameterName = "@OK";
            paramsToPass[3].SqlDbType = SqlDbType.Int;
            paramsToPass[3].Direction = System.Data.ParameterDirection.Output;
            paramsToPass[4].Value = dtprodpro;
            paramsToPass[4].ParameterName = "@dtProdPromotionReturn";
            paramsToPass[4].SqlDbType = SqlDbType.Structured;
            paramsToPass[4].TypeName = "dbo.GoodBatchReturnPromotion";
            paramsToPass[5].Value = "";
            paramsToPass[5].ParameterName = "@ErrDesc";
            paramsToPass[5].SqlDbType = SqlDbType.NVarChar;
            paramsToPass[5].Direction = System.Data.ParameterDirection.Output;
            // An output NVarChar needs an explicit Size; the error text returned is capped at 500
            // characters.
            paramsToPass[5].Size = 500;
            paramsToPass[6].Value = DtRet;
            paramsToPass[6].ParameterName = "@tblRet";
            paramsToPass[6].SqlDbType = SqlDbType.Structured;
            paramsToPass[6].TypeName = "dbo.ReturnFactTable";
            paramsToPass[7].Value = FactNo;
            paramsToPass[7].ParameterName = "@FBaseNo";
            paramsToPass[7].SqlDbType = SqlDbType.Int;
            paramsToPass[8].Value = FactYear;
            paramsToPass[8].ParameterName = "@FBaseYear";
            paramsToPass[8].SqlDbType = SqlDbType.Int;
            paramsToPass[9].Value = TGCode;
            paramsToPass[9].ParameterName = "@TGCode";
            paramsToPass[9].SqlDbType = SqlDbType.Int;
            paramsToPass[10].Value = Desc;
            paramsToPass[10].ParameterName = "@Desc";
            paramsToPass[10].SqlDbType = SqlDbType.NVarChar;
            
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_InsertFactReturnNew", paramsToPass);
            // Output values are readable only after the command has run; any nonzero result counts
            // as failure.
            var result = int.Parse(paramsToPass[3].Value.ToString());
            if (result != 0)
            {
                // On failure the procedure's @ErrDesc text is shown and the form stays open, so
                // the user can retry or cancel.
                MessageBox.Show(paramsToPass[5].Value.ToString());
                return;
            }
            Close();
            ok = true;


        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridProd_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.Common.Layouts.JanusLayoutReference gridProd_DesignTimeLayout_Reference_0 = new Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmConfirmFactReturn));
            Janus.Windows.GridEX.GridEXLayout gridPromotion_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.panel1 = new System.Windows.Forms.Panel();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.gridProd = new Janus.Windows.GridEX.GridEX();
            this.gridPromotion = new Janus.Windows.GridEX.GridEX();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridPromotion)).BeginInit();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.Color.Lavender;
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.panel1.Controls.Add(this.radButton7);
            this.panel1.Controls.Add(this.btnOk);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.panel1.Location = new System.Drawing.Point(0, 451);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(1174, 53);
            this.panel1.TabIndex = 0;
            // 
            // radButton7
            // 
            this.radButton7.Anchor = (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            this.radButton7.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(11, 4);
            this.radButton7.Name = "radButton7";
            this.radButton7.RootElement.ControlBounds = new System.Drawing.Rectangle(11, 4, 110, 24);
            this.radButton7.Size = new System.Drawing.Size(196, 42);
            this.radButton7.TabIndex = 31;
            this.radButton7.Text = "انصراف";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // btnOk
            // 
            this.btnOk.Anchor = (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            this.btnOk.BackColor = System.Drawing.SystemColors.ControlLightLight;
            this.btnOk.Image = global::ZenriRia.Properties.Resources.ok;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(214, 4);
            this.btnOk.Name = "btnOk";
            this.btnOk.RootElement.ControlBounds = new System.Drawing.Rectangle(214, 4, 110, 24);
            this.btnOk.Size = new System.Drawing.Size(196, 42);
            this.btnOk.TabIndex = 30;
            this.btnOk.Text = "تایید";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // gridProd
            // 
            this.gridProd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridProd.AlternatingColors = true;
            this.gridProd.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridProd_DesignTimeLayout_Reference_0.Instance = ((object)(resources.GetObject("gridProd_DesignTimeLayout_Reference_0.Instance")));
            gridProd_DesignTimeLayout.LayoutReferences.AddRange(new Janus.Windows.Common.Layouts.JanusLayoutReference[] {
            gridProd_DesignTimeLayout_Reference_0});
            gridProd_DesignTimeLayout.LayoutString = resources.GetString("gridProd_DesignTimeLayout.LayoutString");
            this.gridProd.DesignTimeLayout = gridProd_DesignTimeLayout;
            this.gridProd.Dock = System.Windows.Forms.DockStyle.Right;
            this.gridProd.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridProd.GroupByBoxVisible = false;
            this.gridProd.Location = new System.Drawing.Point(678, 0);
            this.gridProd.Name = "gridProd";
            this.gridProd.Size = new System.Drawing.Size(496, 451);
            this.gridProd.TabIndex = 13;
            this.gridProd.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // gridPromotion
            // 
            this.gridPromotion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridPromotion.AlternatingColors = true;
            this.gridPromotion.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridPromotion_DesignTimeLayout.LayoutString = resources.GetString("gridPromotion_DesignTimeLayout.LayoutString");
            this.gridPromotion.DesignTimeLayout = gridPromotion_DesignTimeLayout;
            this.gridPromotion.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridPromotion.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridPromotion.GroupByBoxVisible = false;
            this.gridPromotion.Location = new System.Drawing.Point(0, 0);
            this.gridPromotion.Name = "gridPromotion";
            this.gridPromotion.Size = new System.Drawing.Size(678, 451);
            this.gridPromotion.TabIndex = 14;
            this.gridPromotion.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridPromotion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // FrmConfirmFactReturn
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1174, 504);
            this.Controls.Add(this.gridPromotion);
            this.Controls.Add(this.gridProd);
            this.Controls.Add(this.panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmConfirmFactReturn";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ثبت برگشت از فروش (پیش نمایش)";
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridPromotion)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion





        private System.Windows.Forms.Panel panel1;
        private Telerik.WinControls.UI.RadButton btnOk;
        private Telerik.WinControls.UI.RadButton radButton7;
        /// <summary>
        /// gridProd is docked right, and gridPromotion fills the remaining width to its left.
        /// </summary>
        private Janus.Windows.GridEX.GridEX gridProd;
        private Janus.Windows.GridEX.GridEX gridPromotion;
    }
}
