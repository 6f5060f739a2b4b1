/*
 * Shows stock for one warehouse at a time: the right grid lists the warehouses the current user
 * may see, and double-clicking one, or changing the filter radio buttons, reloads the goods grid
 * for that warehouse. LoadGridProd runs the stock query, binds the result to gridProd and records
 * which warehouse it came from in loadedInvCode. The link handler reads that field later to open
 * blocked-quantity details. Row colouring and the Excel export both work on whatever LoadGridProd
 * last bound.
 */
using System;
using System.Data;
using System.Windows.Forms;
using ZenriRia.DistributionSystem.Reports.Sales;
using Janus.Windows.GridEX;
using JMPUB;

namespace ZenriRia.DistributionSystem.Reports.Stock
{
    public class FrmRptStockQty : Form
    {
        /// <summary>
        /// View over the last goods query result, replaced on each LoadGridProd call.
        /// </summary>
        private DataView dvprod;
        /// <summary>
        /// Normalized code of the warehouse whose goods are shown. Link clicks read this rather
        /// than the current gridInv row, which may have moved since the load.
        /// </summary>
        private string loadedInvCode;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private GridEX gridInv;
        private GridEX gridProd;
        private Telerik.WinControls.UI.RadButton radButton7;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.RadioButton rdbPrize;
        private System.Windows.Forms.RadioButton rdbQty;
        private System.Windows.Forms.RadioButton rdbAll;
        private System.Windows.Forms.RadioButton rdbQZ;
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panel1;
        private Telerik.WinControls.UI.RadButton radButton1;

        public FrmRptStockQty()
        {
            InitializeComponent();
            Load += FrmRptStockQty_Load;
        }

        #region event
        private void FrmRptStockQty_Load(object sender, EventArgs e)
        {
            // A warehouse is listed if its invClass is below 5 or its code is 10, and the current
            // user's type allows it for SysCode 1. When DeveloperFlag is true, the OR makes the
            // permission subquery match every warehouse.
            var dt = Utility.DataAdapter("SELECT InvCode ,InvName FROM dbo.Inventory WHERE (invClass <5 or invcode=10) and invcode in (SELECT distinct I_UserTypeInvAllow.InvCode\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\nWHERE ((Z_UserSys.UserCode = " + Pub1.MyUserCode + ")  AND (I_UserTypeInvAllow.AllowFlag = 1)  and (I_UserTypeInvAllow.SysCode=1))  or   ('True'='" + Pub1.objConnect.DeveloperFlag + "') )");
            var temp = new DataView(dt) { Sort = "InvCode" };
            gridInv.DataSource = temp;
        }

        /// <summary>
        /// Rebuilds gridProd for one warehouse, narrowed by the checked radio button. With rdbAll
        /// checked, stQ stays empty and every good in CatCode 11 is returned.
        /// </summary>
        private void LoadGridProd(string invcode)
        {
            Cursor.Current = Cursors.WaitCursor;
            // Round-tripping through long turns the code into plain digits, for example "007"
            // becomes "7". Text that is not an integer throws here, before any SQL runs.
            invcode = long.Parse(invcode, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture)
                .ToString(System.Globalization.CultureInfo.InvariantCulture);
            var stQ = "";
            if (rdbQty.Checked)
            {
                stQ += " and isnull(t2.stock,0)>0";
            }
            else
                if (rdbPrize.Checked)
                {
                    stQ += " and isnull(pro.goodcode,0)<>0";
                }
                else
                    if (rdbQZ.Checked)
                    {
                        stQ += " and isnull(pro.goodcode,0)<>0 and isnull(t2.stock,0)>0";
                    }
            // For each good, stock is the summed batch stock minus the summed BlockAmount, and
            // stockqty is the raw sum; for example, 50 and 8 give stock 42. IsPro is 1 when the
            // good appears in an active promotion basket whose date range contains today. Goods
            // with no batch rows get zeros through the left join.
            var dt =
                Utility.DataAdapter("declare @logicalday int =(SELECT     TOP (1) isnull(TabletLogicalAmountDateCount,0)\r\nFROM         Z_Config)\r\n DECLARE @CurDate VARCHAR(10) = (SELECT dbo.SDate(getdate()));\r\n  DECLARE @BaseDate VARCHAR(10) = (SELECT dbo.SDateN(getdate()));\r\n  DECLARE @FinancYear CHAR(5) = substring(@CurDate, 1, 4);\r\nSELECT t1.GoodCode,t1.GoodName,isnull(t2.BlockAmount,0)BlockAmount,isnull(t2.stock,0)stock,isnull(t2.stockqty,0) stockqty\r\n,(case when isnull(pro.goodcode,'0')='0' then 0 else 1 end)IsPro\r\nFROM dbo.Good t1\r\nleft outer join \r\n  (select  GoodCode,isnull((sum(isnull(cast(stock as bigint),0)-isnull(BlockAmount,0))),0) stock,\r\nisnull(sum(BlockAmount),0)  BlockAmount,isnull(cast(sum(stock) as bigint),0) stockqty   from \r\ni_stock_batch(@FinancYear,@BaseDate,'%',0,1,@logicalday) s \r\nwhere InvCode=" + invcode + "    group by goodcode) t2 on t1.GoodCode=t2.GoodCode\r\nleft outer join \r\n(SELECT  distinct b.goodcode \r\nFROM         S_PromotionHeader h inner join  S_PromotionConditions c \r\non h.PromotionID=c.PromotionID inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID\r\nwhere (@CurDate BETWEEN h.StartDate AND h.EndDate)\r\n    AND (h.PromotionStatus = 1)  and isnull(c.constatus,0)=0 ) pro on pro.goodcode=t1.GoodCode  WHERE CatCode=11 " + stQ ?? "");
            dvprod = new DataView(dt);
            gridProd.DataSource = dvprod;
            loadedInvCode = invcode;
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Clicks on any other column do nothing.
        /// </summary>
        private void gridProd_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column == null)
                return;
            if (e.Column.DataMember == "BlockAmount")
            {
                // The blocked-detail window opens only when something is actually blocked. InvCode
                // comes from the warehouse whose goods are currently loaded.
                if (Decimal.Parse( gridProd.GetValue("BlockAmount").ToString()) > 0)
                {
                    var myfrm = new FrmShowBlockQty
                        {
                            GoodCode = gridProd.GetValue("GoodCode").ToString(),
                            InvCode = loadedInvCode
                        };
                    myfrm.ShowDialog();
                }
            }
            // Opens the promotion view for the clicked good; unlike the BlockAmount link, this one
            // has no condition.
            if (e.Column.DataMember == "GoodCode")
            {
                var myfrm = new ZenriRia.DistributionSystem.Sales.FrmShowPromotion();
                myfrm.GoodCode = gridProd.GetValue("GoodCode").ToString();
                myfrm.ShowDialog();
            }
        }

        /// <summary>
        /// Records with stock below 1 are shaded pink and promoted goods are shaded green. The
        /// IsPro check runs second, so a promoted good with stock 0 ends up green.
        /// </summary>
        private void gridProd_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                if (e.Row.Cells["stock"].Value == null)
                    return;
                // stock is the available figure after blocking, so a row with 5 in stock and 5
                // blocked is shaded too.
                if (Decimal.Parse(e.Row.Cells["stock"].Value.ToString().Trim().Trim()) < 1)
                {
                    e.Row.RowStyle = new GridEXFormatStyle
                    {
                        BackColor = System.Drawing.Color.LightPink
                    };
                }
                if (Decimal.Parse(e.Row.Cells["IsPro"].Value.ToString().Trim().Trim()) == 1)
                {
                    e.Row.RowStyle = new GridEXFormatStyle
                    {
                        BackColor = System.Drawing.Color.LightGreen
                    };
                }
            }
        }

        /// <summary>
        /// Nested checks ensure the grid has rows and a real record is current before InvCode is
        /// read.
        /// </summary>
        private void gridInv_RowDoubleClick(object sender, RowActionEventArgs e)
        {
            if (gridInv.RowCount > 0)
            {
                if (gridInv.CurrentRow != null)
                {
                    if (gridInv.CurrentRow.RowType == RowType.Record)
                    {
                        LoadGridProd(gridInv.GetValue("InvCode").ToString());
                    }
                }
            }
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        #endregion
        /// <summary>
        /// Handles rdbAll, rdbQty and rdbPrize. It reloads only when a warehouse record is current,
        /// so changing the filter before choosing a warehouse just takes effect on the next
        /// double-click.
        /// </summary>
        private void rdbQty_CheckedChanged(object sender, EventArgs e)
        {
            if (gridInv.RowCount > 0)
            {
                if (gridInv.CurrentRow != null)
                {
                    if (gridInv.CurrentRow.RowType == RowType.Record)
                    {
                        LoadGridProd(gridInv.GetValue("InvCode").ToString());
                    }
                }
            }

        }

        private void radButton1_Click(object sender, EventArgs e)
        {
            // Exports gridProd as currently bound, including any filter applied by the grid's
            // automatic filter row.
            Utility.showExcel(gridProd, false);
        }

        #region Designer


        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Besides layout, this method subscribes the grid, button and radio button events that
        /// drive the form; the grid column layouts are loaded from the form's resources.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridProd_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptStockQty));
            Janus.Windows.GridEX.GridEXLayout gridInv_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridProd = new Janus.Windows.GridEX.GridEX();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.rdbQZ = new System.Windows.Forms.RadioButton();
            this.rdbPrize = new System.Windows.Forms.RadioButton();
            this.rdbQty = new System.Windows.Forms.RadioButton();
            this.rdbAll = new System.Windows.Forms.RadioButton();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridInv = new Janus.Windows.GridEX.GridEX();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.panel1 = new System.Windows.Forms.Panel();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox2.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox2.Controls.Add(this.gridProd);
            this.radGroupBox2.Controls.Add(this.groupBox1);
            this.radGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.radGroupBox2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "موجودی ";
            this.radGroupBox2.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox2.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(691, 494);
            this.radGroupBox2.TabIndex = 21;
            this.radGroupBox2.Text = "موجودی ";
            this.radGroupBox2.ThemeName = "Breeze";
            // 
            // gridProd
            // 
            this.gridProd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridProd.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridProd_DesignTimeLayout.LayoutString = resources.GetString("gridProd_DesignTimeLayout.LayoutString");
            this.gridProd.DesignTimeLayout = gridProd_DesignTimeLayout;
            this.gridProd.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridProd.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridProd.GroupByBoxVisible = false;
            this.gridProd.Location = new System.Drawing.Point(2, 59);
            this.gridProd.Name = "gridProd";
            this.gridProd.Size = new System.Drawing.Size(687, 433);
            this.gridProd.TabIndex = 14;
            this.gridProd.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridProd_LoadingRow);
            this.gridProd.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridProd_LinkClicked);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.rdbQZ);
            this.groupBox1.Controls.Add(this.rdbPrize);
            this.groupBox1.Controls.Add(this.rdbQty);
            this.groupBox1.Controls.Add(this.rdbAll);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.groupBox1.Location = new System.Drawing.Point(2, 18);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(687, 41);
            this.groupBox1.TabIndex = 15;
            this.groupBox1.TabStop = false;
            // 
            // rdbQZ
            // 
            this.rdbQZ.AutoSize = true;
            this.rdbQZ.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.rdbQZ.Location = new System.Drawing.Point(26, 16);
            this.rdbQZ.Name = "rdbQZ";
            this.rdbQZ.Size = new System.Drawing.Size(170, 18);
            this.rdbQZ.TabIndex = 3;
            this.rdbQZ.Text = "کالاهای دارای موجودی و جایزه";
            this.rdbQZ.UseVisualStyleBackColor = true;
            // 
            // rdbPrize
            // 
            this.rdbPrize.AutoSize = true;
            this.rdbPrize.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.rdbPrize.Location = new System.Drawing.Point(234, 16);
            this.rdbPrize.Name = "rdbPrize";
            this.rdbPrize.Size = new System.Drawing.Size(121, 18);
            this.rdbPrize.TabIndex = 2;
            this.rdbPrize.Text = "کالاهای دارای جایزه";
            this.rdbPrize.UseVisualStyleBackColor = true;
            this.rdbPrize.CheckedChanged += new System.EventHandler(this.rdbQty_CheckedChanged);
            // 
            // rdbQty
            // 
            this.rdbQty.AutoSize = true;
            this.rdbQty.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.rdbQty.Location = new System.Drawing.Point(376, 16);
            this.rdbQty.Name = "rdbQty";
            this.rdbQty.Size = new System.Drawing.Size(136, 18);
            this.rdbQty.TabIndex = 1;
            this.rdbQty.Text = "کالاهای دارای موجودی";
            this.rdbQty.UseVisualStyleBackColor = true;
            this.rdbQty.CheckedChanged += new System.EventHandler(this.rdbQty_CheckedChanged);
            // 
            // rdbAll
            // 
            this.rdbAll.AutoSize = true;
            this.rdbAll.Checked = true;
            this.rdbAll.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.rdbAll.Location = new System.Drawing.Point(541, 16);
            this.rdbAll.Name = "rdbAll";
            this.rdbAll.Size = new System.Drawing.Size(90, 18);
            this.rdbAll.TabIndex = 0;
            this.rdbAll.TabStop = true;
            this.rdbAll.Text = "تمامی کالاها";
            this.rdbAll.UseVisualStyleBackColor = true;
            this.rdbAll.CheckedChanged += new System.EventHandler(this.rdbQty_CheckedChanged);
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.gridInv);
            this.radGroupBox1.Controls.Add(this.panel1);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Right;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "لیست انبارها";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(691, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(324, 494);
            this.radGroupBox1.TabIndex = 20;
            this.radGroupBox1.Text = "لیست انبارها";
            this.radGroupBox1.ThemeName = "Breeze";
            // 
            // gridInv
            // 
            this.gridInv.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridInv.AlternatingColors = true;
            this.gridInv.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            gridInv_DesignTimeLayout.LayoutString = resources.GetString("gridInv_DesignTimeLayout.LayoutString");
            this.gridInv.DesignTimeLayout = gridInv_DesignTimeLayout;
            this.gridInv.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridInv.GroupByBoxVisible = false;
            this.gridInv.Location = new System.Drawing.Point(2, 18);
            this.gridInv.Name = "gridInv";
            this.gridInv.Size = new System.Drawing.Size(320, 389);
            this.gridInv.TabIndex = 48;
            this.gridInv.RowDoubleClick += new Janus.Windows.GridEX.RowActionEventHandler(this.gridInv_RowDoubleClick);
            // 
            // radButton7
            // 
            this.radButton7.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.radButton7.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(0, 41);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(316, 40);
            this.radButton7.TabIndex = 49;
            this.radButton7.Text = "خــــــــــــــــروج";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // panel1
            // 
            this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panel1.Controls.Add(this.radButton1);
            this.panel1.Controls.Add(this.radButton7);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel1.Location = new System.Drawing.Point(2, 407);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(320, 85);
            this.panel1.TabIndex = 50;
            // 
            // radButton1
            // 
            this.radButton1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.radButton1.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.radButton1.Image = global::ZenriRia.Properties.Resources.doc_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(0, 1);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(316, 40);
            this.radButton1.TabIndex = 50;
            this.radButton1.Text = "خــروجی اکسل";
            this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // FrmRptStockQty
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1015, 494);
            this.ControlBox = false;
            this.Controls.Add(this.radGroupBox2);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "FrmRptStockQty";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "موجودی مرکز توزیع";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}
