/*
 * Shows a drill-down report of one product's stock movements over a date range. The search button
 * lists the warehouses that have movements of the selected product between the two dates.
 * Double-clicking a warehouse fills a per-type count grid and a detail grid of every matching
 * movement. A count link opens a document list using the filters saved at that double-click, and a
 * product-code link in the detail grid opens a stock-transaction form for that row. Every query is
 * built by joining text passed through SqlText and is run with Utility.DataAdapter.
 */
using Janus.Windows.GridEX;
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Themes;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public class FrmRptGoodTrans : Form
    {
        private Office2010BlueTheme office2010BlueTheme1;
        private BreezeTheme breezeTheme1;
        private Office2010BlueTheme office2010BlueTheme2;
        private Label label1;
        private Label label2;
        private JALNETIXCalendar startdate;
        private JALNETIXCalendar enddate;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private GroupBox groupBox1;
        private GridEX gridInv;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private UCSelector ucProd;
        private Label label4;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private GridEX gridTypeTran;
        private GridEX gridDetail;
        /// <summary>
        /// Warehouse, product and dates saved by gridInv_RowDoubleClick; they stay null until the
        /// first warehouse is opened.
        /// </summary>
        private string typeInvCode;
        private string typeGoodCode;
        private string typeStartDate;
        private string typeEndDate;
        private System.ComponentModel.IContainer components = null;

        public FrmRptGoodTrans()
        {
            InitializeComponent();
            Load += FrmRptStockTypeNo_Load;
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal, for example
        /// ab'c becomes ab''c; null becomes an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        private void FrmRptStockTypeNo_Load(object sender, EventArgs e)
        {
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
        }

        private void gridProd_RowDoubleClick(object sender, RowActionEventArgs e)
        {
        }

        /// <summary>
        /// Handles btnOk. Stops with a message when the selector has no product, either empty or
        /// still at its initial ID of -1. Otherwise it lists each distinct warehouse code and name
        /// with movements of the product whose StrDate lies between the two calendars' TextDate
        /// strings, such as 1394/03/06.
        /// </summary>
        private void btnOk_Click_1(object sender, EventArgs e)
        {
            string strWhere = "";
            if (ucProd.ID == "" || ucProd.ID == "-1")
            {
                MessageBox.Show("ابتدا کالای مورد نظر را انتخاب کنید");
                return;
            }
            Cursor.Current = Cursors.WaitCursor;
            DataTable dt;

            // The inner joins drop any movement without a matching account, movement type,
            // warehouse or batch row, so such movements never appear in this or the later grids.
            dt = Utility.DataAdapter(@"select distinct h.InvCode,i.InvName from
 GoodRecDlvV h  inner join A_DetailAccIdent a
on h.DetailCode=a.DetailAccCode inner join GoodRDType g on g.RecDlvType=h.TypeNo
inner join Inventory i on i.InvCode=h.InvCode inner join G_GoodBatch b
on b.batchNo=h.BatchNo and b.FinancYear=h.BatchYear  and b.GoodCode=h.GoodCode 
where StrDate between '" +
                                     SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate)+"' and h.GoodCode='"+SqlText(ucProd.ID)+"'"  );
            DataView dv1 = new DataView(dt);
            dv1.Sort = "InvCode";
            gridInv.DataSource = dv1;
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Exports only the detail grid, not the warehouse or type grids.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridDetail, false);
        }

        private void radButton7_Click_1(object sender, EventArgs e)
        {
            Close();
        }

        private void gridProd_RowDoubleClick_1(object sender, RowActionEventArgs e)
        {
        }

        /// <summary>
        /// Only the GoodCode column reacts. It reads code and names from the current detail row and
        /// opens the stock-transaction form modally for that product and warehouse.
        /// </summary>
        private void gridDetail_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column == null)
                return;
            if (e.Column.DataMember == "GoodCode")
            {
                Stock.FrmStockGoodTrans frm = new Stock.FrmStockGoodTrans();
                frm.ProdID = gridDetail.GetValue("GoodCode").ToString();
                frm.ProdName = gridDetail.GetValue("GoodName").ToString();
                frm.StockID = gridDetail.GetValue("InvCode").ToString();
                frm.StockName = gridDetail.GetValue("InvName").ToString();
                frm.ShowDialog();
            }
        }

        /// <summary>
        /// The nested checks make sure a real record row is current before InvCode is read, so
        /// group or empty rows do nothing.
        /// </summary>
        private void gridInv_RowDoubleClick(object sender, RowActionEventArgs e)
        {
            if (gridInv.RowCount > 0)
            {
                if (gridInv.CurrentRow != null )
                {
                    if ( gridInv.CurrentRow.RowType == RowType.Record)
                    {
                        Cursor.Current = Cursors.WaitCursor;
                        // Counts movements per type for the chosen warehouse and product, using
                        // the same joins and date filter as the warehouse list.
                        DataTable dt = Utility.DataAdapter(@"select h.TypeNo,g.RecDlvTypeDsc,count(h.idRD)TranCount from
 GoodRecDlvV h  inner join A_DetailAccIdent a
on h.DetailCode=a.DetailAccCode inner join GoodRDType g on g.RecDlvType=h.TypeNo
inner join Inventory i on i.InvCode=h.InvCode inner join G_GoodBatch b
on b.batchNo=h.BatchNo and b.FinancYear=h.BatchYear  and b.GoodCode=h.GoodCode 
where StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "' and h.InvCode='" + SqlText(gridInv.GetValue("InvCode").ToString()) + "'  and h.GoodCode='" + SqlText(ucProd.ID) + @"'
group by h.TypeNo,g.RecDlvTypeDsc");

                        DataView dv = new DataView(dt);
                        dv.Sort = "TypeNo";
                        gridTypeTran.DataSource = dv;
                        // Saved after the grid is filled so a later count link uses this
                        // warehouse, product and dates even if the form's inputs change.
                        typeInvCode = gridInv.GetValue("InvCode").ToString();
                        typeGoodCode = ucProd.ID;
                        typeStartDate = startdate.TextDate;
                        typeEndDate = enddate.TextDate;

                        // Amount is cast to bigint for display, but SumPrice multiplies the uncast
                        // Amount by Fee. For example, amount 2.5 with fee 100 shows Amount 2 and
                        // SumPrice 250.
                        DataTable dt1 = Utility.DataAdapter(@"select h.idRD,h.RdType,h.RDNo,h.GoodCode,h.GoodName,b.batchDsc,
b.expireDate,b.strExpireDate,h.BatchNo,cast(h.Amount as bigint) Amount,h.Fee
,h.Amount*h.Fee SumPrice ,h.InvCode,i.InvName,h.StrDate,h.TypeNo,
g.RecDlvTypeDsc,h.DetailCode,a.DetailAccDesc from
 GoodRecDlvV h  inner join A_DetailAccIdent a
on h.DetailCode=a.DetailAccCode inner join GoodRDType g on g.RecDlvType=h.TypeNo
inner join Inventory i on i.InvCode=h.InvCode inner join G_GoodBatch b
on b.batchNo=h.BatchNo and b.FinancYear=h.BatchYear  and b.GoodCode=h.GoodCode 
where StrDate between '" + SqlText(startdate.TextDate) + "' and '" + SqlText(enddate.TextDate) + "' and h.InvCode='" + SqlText(gridInv.GetValue("InvCode").ToString()) + "'  and h.GoodCode='" + SqlText(ucProd.ID) + "'" );

                        DataView dv1 = new DataView(dt1);
                        // Rows appear in date order, then by document number within a date.
                        dv1.Sort = "StrDate,RDNo";
                        gridDetail.DataSource = dv1;

                        Cursor.Current = Cursors.Default;
                    }
                }
            }
        }

        private void gridTypeTran_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column == null)
                return;
            // Only the TranCount column opens the document list. The type number comes from the
            // clicked row.
            if (e.Column.DataMember == "TranCount")
            {
                Sales.FrmShowGoodDocTran frm = new Sales.FrmShowGoodDocTran();
                frm.GoodCode = typeGoodCode;
                frm.TypeNo = gridTypeTran.GetValue("TypeNo").ToString();
                // Uses the warehouse, product and dates saved when the type counts were loaded,
                // so it matches the shown types.
                frm.InvCode = typeInvCode;
                frm.startdate = typeStartDate;
                frm.enddate = typeEndDate;
                frm.ShowDialog();
            }
        }

        private void gridDetail_RowDoubleClick(object sender, RowActionEventArgs e)
        {

        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Janus grid column layouts are loaded from the form's resources. gridDetail is added
        /// before the two right-docked group boxes, so it fills the space they leave. Only the _1
        /// handlers, gridInv's double-click and the two grid link events are wired here.
        /// </summary>
        private void InitializeComponent()
        {
            GridEXLayout gridInv_DesignTimeLayout = new GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptGoodTrans));
            GridEXLayout gridTypeTran_DesignTimeLayout = new GridEXLayout();
            GridEXLayout gridDetail_DesignTimeLayout = new GridEXLayout();
            this.office2010BlueTheme1 = new Office2010BlueTheme();
            this.breezeTheme1 = new BreezeTheme();
            this.office2010BlueTheme2 = new Office2010BlueTheme();
            this.label1 = new Label();
            this.label2 = new Label();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridInv = new GridEX();
            this.groupBox1 = new GroupBox();
            this.ucProd = new UCSelector();
            this.label4 = new Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.startdate = new JALNETIXCalendar();
            this.enddate = new JALNETIXCalendar();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridTypeTran = new GridEX();
            this.gridDetail = new GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).BeginInit();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridTypeTran)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridDetail)).BeginInit();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = Color.Black;
            this.label1.Location = new Point(320, 24);
            this.label1.Name = "label1";
            this.label1.Size = new Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = Color.Black;
            this.label2.Location = new Point(320, 51);
            this.label2.Name = "label2";
            this.label2.Size = new Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = AccessibleRole.Window;
            this.radGroupBox1.BackColor = Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.gridInv);
            this.radGroupBox1.Controls.Add(this.groupBox1);
            this.radGroupBox1.Dock = DockStyle.Right;
            this.radGroupBox1.Font = new Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new Point(729, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new Size(378, 441);
            this.radGroupBox1.TabIndex = 18;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // gridInv
            // 
            this.gridInv.AllowEdit = InheritableBoolean.False;
            this.gridInv.AlternatingColors = true;
            this.gridInv.AlternatingRowFormatStyle.BackColor = SystemColors.GradientInactiveCaption;
            gridInv_DesignTimeLayout.LayoutString = resources.GetString("gridInv_DesignTimeLayout.LayoutString");
            this.gridInv.DesignTimeLayout = gridInv_DesignTimeLayout;
            this.gridInv.Dock = DockStyle.Fill;
            this.gridInv.GroupByBoxVisible = false;
            this.gridInv.Location = new Point(2, 166);
            this.gridInv.Name = "gridInv";
            this.gridInv.Size = new Size(374, 273);
            this.gridInv.TabIndex = 47;
            this.gridInv.RowDoubleClick += new RowActionEventHandler(this.gridInv_RowDoubleClick);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.ucProd);
            this.groupBox1.Controls.Add(this.label4);
            this.groupBox1.Controls.Add(this.radButton1);
            this.groupBox1.Controls.Add(this.radButton7);
            this.groupBox1.Controls.Add(this.btnOk);
            this.groupBox1.Controls.Add(this.startdate);
            this.groupBox1.Controls.Add(this.enddate);
            this.groupBox1.Controls.Add(this.label2);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Dock = DockStyle.Top;
            this.groupBox1.Location = new Point(2, 18);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new Size(374, 148);
            this.groupBox1.TabIndex = 43;
            this.groupBox1.TabStop = false;
            // 
            // ucProd
            // 
            this.ucProd.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.ucProd.ID = "-1";
            this.ucProd.Location = new Point(11, 75);
            this.ucProd.MultiSelect = false;
            this.ucProd.Name = "ucProd";
            this.ucProd.Size = new Size(306, 22);
            this.ucProd.StrWhere = "";
            this.ucProd.TabIndex = 50;
            this.ucProd.TableName = UCSelector.TableMainName.Product;
            this.ucProd.Value = "";
            // 
            // label4
            // 
            this.label4.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = Color.Black;
            this.label4.Location = new Point(320, 78);
            this.label4.Name = "label4";
            this.label4.Size = new Size(29, 13);
            this.label4.TabIndex = 49;
            this.label4.Text = "کالا :";
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.radButton1.Image = Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = ContentAlignment.MiddleCenter;
            this.radButton1.Location = new Point(134, 103);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new Size(115, 34);
            this.radButton1.TabIndex = 48;
            this.radButton1.Text = "خروجی اکسل";
            this.radButton1.TextAlignment = ContentAlignment.MiddleLeft;
            this.radButton1.TextImageRelation = TextImageRelation.ImageBeforeText;
            this.radButton1.ThemeName = "Breeze";
            this.radButton1.Click += new EventHandler(this.radButton1_Click);
            // 
            // radButton7
            // 
            this.radButton7.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.radButton7.Image = Properties.Resources.cancel;
            this.radButton7.ImageAlignment = ContentAlignment.MiddleCenter;
            this.radButton7.Location = new Point(11, 103);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new Size(117, 34);
            this.radButton7.TabIndex = 47;
            this.radButton7.Text = "خــــــروج";
            this.radButton7.TextAlignment = ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "Breeze";
            this.radButton7.Click += new EventHandler(this.radButton7_Click_1);
            // 
            // btnOk
            // 
            this.btnOk.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.btnOk.Image = Properties.Resources._1434297843_Search_16x16;
            this.btnOk.ImageAlignment = ContentAlignment.MiddleCenter;
            this.btnOk.Location = new Point(255, 103);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new Size(106, 34);
            this.btnOk.TabIndex = 46;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new EventHandler(this.btnOk_Click_1);
            // 
            // startdate
            // 
            this.startdate.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.startdate.BackColor = Color.White;
            this.startdate.CalendarType = CalendarType.Grid;
            this.startdate.CurrentDateTime = new DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new DateTime(0L);
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new Point(11, 20);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new Size(306, 20);
            this.startdate.TabIndex = 2;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            this.enddate.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.enddate.BackColor = Color.White;
            this.enddate.CalendarType = CalendarType.Grid;
            this.enddate.CurrentDateTime = new DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new DateTime(0L);
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new Point(11, 48);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new Size(306, 20);
            this.enddate.TabIndex = 3;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.AccessibleRole = AccessibleRole.Window;
            this.radGroupBox2.BackColor = Color.LightBlue;
            this.radGroupBox2.Controls.Add(this.gridTypeTran);
            this.radGroupBox2.Dock = DockStyle.Right;
            this.radGroupBox2.Font = new Font("Tahoma", 8.25F);
            this.radGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox2.HeaderText = "نوع اسناد دارای گردش";
            this.radGroupBox2.HeaderTextAlignment = ContentAlignment.MiddleCenter;
            this.radGroupBox2.Location = new Point(388, 0);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new Size(341, 441);
            this.radGroupBox2.TabIndex = 20;
            this.radGroupBox2.Text = "نوع اسناد دارای گردش";
            this.radGroupBox2.ThemeName = "ControlDefault";
            // 
            // gridTypeTran
            // 
            this.gridTypeTran.AllowEdit = InheritableBoolean.False;
            this.gridTypeTran.AlternatingColors = true;
            this.gridTypeTran.AlternatingRowFormatStyle.BackColor = Color.Honeydew;
            gridTypeTran_DesignTimeLayout.LayoutString = resources.GetString("gridTypeTran_DesignTimeLayout.LayoutString");
            this.gridTypeTran.DesignTimeLayout = gridTypeTran_DesignTimeLayout;
            this.gridTypeTran.Dock = DockStyle.Fill;
            this.gridTypeTran.Font = new Font("Tahoma", 8.25F);
            this.gridTypeTran.GroupByBoxVisible = false;
            this.gridTypeTran.Location = new Point(2, 18);
            this.gridTypeTran.Name = "gridTypeTran";
            this.gridTypeTran.Size = new Size(337, 421);
            this.gridTypeTran.TabIndex = 48;
            this.gridTypeTran.LinkClicked += new ColumnActionEventHandler(this.gridTypeTran_LinkClicked);
            // 
            // gridDetail
            // 
            this.gridDetail.AllowEdit = InheritableBoolean.False;
            this.gridDetail.AlternatingColors = true;
            this.gridDetail.AlternatingRowFormatStyle.BackColor = Color.LavenderBlush;
            gridDetail_DesignTimeLayout.LayoutString = resources.GetString("gridDetail_DesignTimeLayout.LayoutString");
            this.gridDetail.DesignTimeLayout = gridDetail_DesignTimeLayout;
            this.gridDetail.Dock = DockStyle.Fill;
            this.gridDetail.GroupByBoxVisible = false;
            this.gridDetail.Location = new Point(0, 0);
            this.gridDetail.Name = "gridDetail";
            this.gridDetail.Size = new Size(388, 441);
            this.gridDetail.TabIndex = 21;
            this.gridDetail.TotalRow = InheritableBoolean.True;
            this.gridDetail.RowDoubleClick += new RowActionEventHandler(this.gridDetail_RowDoubleClick);
            this.gridDetail.LinkClicked += new ColumnActionEventHandler(this.gridDetail_LinkClicked);
            // 
            // FrmRptGoodTrans
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(1107, 441);
            this.Controls.Add(this.gridDetail);
            this.Controls.Add(this.radGroupBox2);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmRptGoodTrans";
            this.RightToLeft = RightToLeft.Yes;
            this.Text = "گزارش گردش کالا";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridInv)).EndInit();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridTypeTran)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridDetail)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
