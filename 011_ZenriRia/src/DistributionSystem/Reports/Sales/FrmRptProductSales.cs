/*
 * Shows a product sales report for a date range, limited to the warehouses the current user is
 * allowed to see. The search button fills the top grid with one row per good, holding net sales
 * figures and ranks, and empties the three detail grids. Double-clicking a good fills those detail
 * grids with its figures split by warehouse, by DetailCode1 and by DetailCode2. The detail queries
 * read the date pickers again when they run, so changing the dates after a search makes the detail
 * grids cover other dates than the top grid.
 */
using ZenriRia;
using Janus.Windows.Common.Layouts;
using Janus.Windows.GridEX;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Reports.Sales
{
	public class FrmRptProductSales : Form
	{
		private System.ComponentModel.IContainer components = null;

		private RadGroupBox radGroupBox1;

		private RadButton radButton7;

		private RadButton btnOk;

		private UCSelector ucSupplier;

		private UCSelector ucProd;

		private Label label3;

		private Label label4;

		private Label label1;

		private Label label2;

		private IDMCalendar startdate;

		private IDMCalendar enddate;

		private RadPageView radPageView1;

		private RadPageViewItemPage PageHeader;

		private RadPageViewPage radPageViewPage1;

		private RadPageViewPage radPageViewPage2;

		private RadPageViewPage radPageViewPage3;

		private GridEX gridEX2;

		private GridEX gridDS;

		private GridEX gridCustomer;

		private GridEX gridVisitor;

		private RadButton radButton1;

		public FrmRptProductSales()
		{
			this.InitializeComponent();
		}

		/// <summary>
		/// Doubles each single quote so the value can sit inside a quoted SQL literal, and turns
		/// null into an empty string. For example, ab'c becomes ab''c.
		/// </summary>
		private static string SqlText(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		/// <summary>
		/// Limits FactV rows to the warehouses this user may see, as the main query does.
		/// </summary>
		private static string AllowedInvFilter()
		{
			// The text starts with " and", so it must come after an existing WHERE condition. The
			// user code is inserted without quotes.
			return string.Concat(" and (f.invcode in (SELECT distinct I_UserTypeInvAllow.InvCode\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\nWHERE(Z_UserSys.UserCode =", JMPUB.Pub1.MyUserCode, ")  AND (I_UserTypeInvAllow.AllowFlag = 1)))");
		}

		private void btnOk_Click(object sender, EventArgs e)
		{
			string str = "";
			// "-1" is the value InitializeComponent gives the selector, so it and an empty ID both
			// mean no product filter.
			if (this.ucProd.ID != "" && this.ucProd.ID != "-1")
			{
				str = string.Concat(str, " and tt.GoodCode='", SqlText(this.ucProd.ID), "'");
			}
			long supplierCode;
			// A supplier ID that is not a number is dropped without a message, and the report then
			// covers all suppliers. The ID is compared with GoodGroup.Capacity.
			if (this.ucSupplier.ID != "" && this.ucSupplier.ID != "-1" && long.TryParse(this.ucSupplier.ID, out supplierCode))
			{
				str = string.Concat(str, " and t2.Capacity=", supplierCode);
			}
			// The @inv table holds the allowed warehouses. TypeNo 12 counts as a sale and 13 as a
			// return, and returns are multiplied by -1, so the sums give net values. For example,
			// 10 sold and 3 returned gives Amount 10, RetAmount -3 and SumAmount 7. rank() gives
			// tied goods the same rank and then skips numbers. Only goods with CatCode 11 are
			// listed, and the optional filters in str are added after that WHERE.
			this.gridEX2.DataSource = Utility.DataAdapter(string.Concat("\r\ndeclare  @inv table(invcode int)\r\ninsert into @inv \r\nSELECT distinct I_UserTypeInvAllow.InvCode\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\nWHERE(Z_UserSys.UserCode =", JMPUB.Pub1.MyUserCode, ")  AND (I_UserTypeInvAllow.AllowFlag = 1)\r\n\r\nselect tt.GoodCode,t2.Capacity,g.GoodName,Amount,Price,RetAmount,RetPrice\r\n,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice,rank() over (order by (Amount+RetAmount) desc)RankQty\r\n,rank() over (order by (Price+RetPrice) desc)RankPrice from \r\n(select f.GoodCode,\r\nsum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\nsum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\nsum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\nsum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n from FactV f where TypeNo in (12,13)  and (f.invcode in (select invcode from @inv )) and f.StrDate between '", SqlText(this.startdate.TextDate), "' and '", SqlText(this.enddate.TextDate), "'\r\n group by f.GoodCode) tt inner join Good g on g.GoodCode=tt.GoodCode\r\n   INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId WHERE g.CatCode=11 ", str));
			// Clears the detail grids because they still show the good picked from the earlier
			// result.
			this.gridCustomer.DataSource = null;
			this.gridDS.DataSource = null;
			this.gridVisitor.DataSource = null;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void gridEX2_RowDoubleClick(object sender, RowActionEventArgs e)
		{
			// TotalRow is on, so this check lets only data records through and skips the total
			// row.
			if (this.gridEX2.RowCount > 0 && this.gridEX2.CurrentRow != null && this.gridEX2.CurrentRow.RowType == RowType.Record)
			{
				this.PageHeader.Text = this.gridEX2.GetValue("GoodName").ToString();
				// Each loader runs its own query for the same GoodCode.
				this.LoadDS(this.gridEX2.GetValue("GoodCode").ToString());
				this.LoadCustomer(this.gridEX2.GetValue("GoodCode").ToString());
				this.LoadVisitor(this.gridEX2.GetValue("GoodCode").ToString());
			}
		}

		/// <summary>
		/// Column layouts for the four grids are loaded from the form's resources, not set in code.
		/// </summary>
		private void InitializeComponent()
		{
			GridEXLayout gridEXLayout = new GridEXLayout();
			JanusLayoutReference janusLayoutReference = new JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
			ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(FrmRptProductSales));
			GridEXLayout gridEXLayout1 = new GridEXLayout();
			JanusLayoutReference janusLayoutReference1 = new JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
			GridEXLayout gridEXLayout2 = new GridEXLayout();
			JanusLayoutReference janusLayoutReference2 = new JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
			GridEXLayout gridEXLayout3 = new GridEXLayout();
			JanusLayoutReference janusLayoutReference3 = new JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.Image");
			this.radGroupBox1 = new RadGroupBox();
			this.radButton1 = new RadButton();
			this.radButton7 = new RadButton();
			this.btnOk = new RadButton();
			this.ucSupplier = new UCSelector();
			this.ucProd = new UCSelector();
			this.label3 = new Label();
			this.label4 = new Label();
			this.label1 = new Label();
			this.label2 = new Label();
			this.startdate = new IDMCalendar();
			this.enddate = new IDMCalendar();
			this.radPageView1 = new RadPageView();
			this.PageHeader = new RadPageViewItemPage();
			this.radPageViewPage1 = new RadPageViewPage();
			this.gridDS = new GridEX();
			this.radPageViewPage2 = new RadPageViewPage();
			this.gridCustomer = new GridEX();
			this.radPageViewPage3 = new RadPageViewPage();
			this.gridVisitor = new GridEX();
			this.gridEX2 = new GridEX();
			((ISupportInitialize)this.radGroupBox1).BeginInit();
			this.radGroupBox1.SuspendLayout();
			((ISupportInitialize)this.radButton1).BeginInit();
			((ISupportInitialize)this.radButton7).BeginInit();
			((ISupportInitialize)this.btnOk).BeginInit();
			((ISupportInitialize)this.radPageView1).BeginInit();
			this.radPageView1.SuspendLayout();
			this.radPageViewPage1.SuspendLayout();
			((ISupportInitialize)this.gridDS).BeginInit();
			this.radPageViewPage2.SuspendLayout();
			((ISupportInitialize)this.gridCustomer).BeginInit();
			this.radPageViewPage3.SuspendLayout();
			((ISupportInitialize)this.gridVisitor).BeginInit();
			((ISupportInitialize)this.gridEX2).BeginInit();
			base.SuspendLayout();
			this.radGroupBox1.AccessibleRole = AccessibleRole.Window;
			this.radGroupBox1.BackColor = Color.LightBlue;
			this.radGroupBox1.Controls.Add(this.radButton1);
			this.radGroupBox1.Controls.Add(this.radButton7);
			this.radGroupBox1.Controls.Add(this.btnOk);
			this.radGroupBox1.Controls.Add(this.ucSupplier);
			this.radGroupBox1.Controls.Add(this.ucProd);
			this.radGroupBox1.Controls.Add(this.label3);
			this.radGroupBox1.Controls.Add(this.label4);
			this.radGroupBox1.Controls.Add(this.label1);
			this.radGroupBox1.Controls.Add(this.label2);
			this.radGroupBox1.Controls.Add(this.startdate);
			this.radGroupBox1.Controls.Add(this.enddate);
			this.radGroupBox1.Dock = DockStyle.Top;
			this.radGroupBox1.Font = new Font("Tahoma", 8.25f);
			this.radGroupBox1.GroupBoxStyle = RadGroupBoxStyle.Office;
			this.radGroupBox1.HeaderAlignment = HeaderAlignment.Center;
			this.radGroupBox1.HeaderText = "منوی ابزار";
			this.radGroupBox1.HeaderTextAlignment = ContentAlignment.MiddleCenter;
			this.radGroupBox1.Location = new Point(0, 0);
			this.radGroupBox1.Name = "radGroupBox1";
			this.radGroupBox1.Size = new System.Drawing.Size(1200, 78);
			this.radGroupBox1.TabIndex = 19;
			this.radGroupBox1.Text = "منوی ابزار";
			this.radGroupBox1.ThemeName = "ControlDefault";
			this.radButton1.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.radButton1.Image = ZenriRia.Properties.Resources._1434298856_excel;
			this.radButton1.ImageAlignment = ContentAlignment.MiddleCenter;
			this.radButton1.Location = new Point(231, 23);
			this.radButton1.Name = "radButton1";
			this.radButton1.Size = new System.Drawing.Size(143, 49);
			this.radButton1.TabIndex = 47;
			this.radButton1.Text = "خروجی اکسل";
			this.radButton1.TextAlignment = ContentAlignment.MiddleLeft;
			this.radButton1.TextImageRelation = TextImageRelation.ImageBeforeText;
			this.radButton1.ThemeName = "Breeze";
			this.radButton1.Click += new EventHandler(this.radButton1_Click);
			this.radButton7.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.radButton7.Image = ZenriRia.Properties.Resources.cancel;
			this.radButton7.ImageAlignment = ContentAlignment.MiddleCenter;
			this.radButton7.Location = new Point(79, 23);
			this.radButton7.Name = "radButton7";
			this.radButton7.Size = new System.Drawing.Size(145, 49);
			this.radButton7.TabIndex = 35;
			this.radButton7.Text = "خــــــروج";
			this.radButton7.TextAlignment = ContentAlignment.MiddleLeft;
			this.radButton7.TextImageRelation = TextImageRelation.ImageBeforeText;
			this.radButton7.ThemeName = "Breeze";
			this.btnOk.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.btnOk.Image = ZenriRia.Properties.Resources._1434297843_Search_16x16;
			this.btnOk.ImageAlignment = ContentAlignment.MiddleCenter;
			this.btnOk.Location = new Point(380, 23);
			this.btnOk.Name = "btnOk";
			this.btnOk.Size = new System.Drawing.Size(145, 49);
			this.btnOk.TabIndex = 34;
			this.btnOk.Text = "بازیابی اطلاعات";
			this.btnOk.TextAlignment = ContentAlignment.MiddleLeft;
			this.btnOk.TextImageRelation = TextImageRelation.ImageBeforeText;
			this.btnOk.ThemeName = "Breeze";
			this.btnOk.Click += new EventHandler(this.btnOk_Click);
			this.ucSupplier.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.ucSupplier.ID = "-1";
			this.ucSupplier.Location = new Point(537, 23);
			this.ucSupplier.MultiSelect = false;
			this.ucSupplier.Name = "ucSupplier";
			this.ucSupplier.ShowNavigat = false;
			this.ucSupplier.Size = new System.Drawing.Size(278, 22);
			this.ucSupplier.StrWhere = "";
			this.ucSupplier.TabIndex = 33;
			this.ucSupplier.TableName = UCSelector.TableMainName.Supplier;
			this.ucSupplier.Value = "";
			this.ucProd.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.ucProd.ID = "-1";
			this.ucProd.Location = new Point(537, 50);
			this.ucProd.MultiSelect = false;
			this.ucProd.Name = "ucProd";
			this.ucProd.ShowNavigat = false;
			this.ucProd.Size = new System.Drawing.Size(278, 22);
			this.ucProd.StrWhere = "";
			this.ucProd.TabIndex = 32;
			this.ucProd.TableName = UCSelector.TableMainName.Product;
			this.ucProd.Value = "";
			this.label3.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.label3.AutoSize = true;
			this.label3.ForeColor = Color.Black;
			this.label3.Location = new Point(819, 27);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(65, 13);
			this.label3.TabIndex = 30;
			this.label3.Text = "تامین کننده :";
			this.label4.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.label4.AutoSize = true;
			this.label4.ForeColor = Color.Black;
			this.label4.Location = new Point(819, 55);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(29, 13);
			this.label4.TabIndex = 29;
			this.label4.Text = "کالا :";
			this.label1.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.label1.AutoSize = true;
			this.label1.ForeColor = Color.Black;
			this.label1.Location = new Point(1142, 27);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(45, 13);
			this.label1.TabIndex = 0;
			this.label1.Text = "از تاریخ :";
			this.label2.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.label2.AutoSize = true;
			this.label2.ForeColor = Color.Black;
			this.label2.Location = new Point(1142, 54);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(44, 13);
			this.label2.TabIndex = 1;
			this.label2.Text = "تا تاریخ :";
			this.startdate.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.startdate.BackColor = Color.White;
			this.startdate.CalendarType = CalendarType.Grid;
			this.startdate.CurrentDateTime = new DateTime(2015, 5, 27, 15, 52, 33, 543);
			this.startdate.GregorianDate = new DateTime(0L);
			this.startdate.IntDate = 13940306;
			this.startdate.Location = new Point(892, 23);
			this.startdate.Name = "startdate";
			this.startdate.PersianDay = 6;
			this.startdate.PersianMonth = 3;
			this.startdate.Persianyear = 1394;
			this.startdate.PickerStyle = true;
			this.startdate.ShowDayText = true;
			this.startdate.Size = new System.Drawing.Size(247, 20);
			this.startdate.TabIndex = 2;
			this.startdate.TextDate = "1394/03/06";
			this.startdate.UpDownVisible = true;
			this.enddate.Anchor = AnchorStyles.Top | AnchorStyles.Right;
			this.enddate.BackColor = Color.White;
			this.enddate.CalendarType = CalendarType.Grid;
			this.enddate.CurrentDateTime = new DateTime(2015, 5, 27, 15, 52, 38, 99);
			this.enddate.GregorianDate = new DateTime(0L);
			this.enddate.IntDate = 13940306;
			this.enddate.Location = new Point(892, 51);
			this.enddate.Name = "enddate";
			this.enddate.PersianDay = 6;
			this.enddate.PersianMonth = 3;
			this.enddate.Persianyear = 1394;
			this.enddate.PickerStyle = true;
			this.enddate.ShowDayText = true;
			this.enddate.Size = new System.Drawing.Size(247, 20);
			this.enddate.TabIndex = 3;
			this.enddate.TextDate = "1394/03/06";
			this.enddate.UpDownVisible = true;
			this.radPageView1.Controls.Add(this.PageHeader);
			this.radPageView1.Controls.Add(this.radPageViewPage1);
			this.radPageView1.Controls.Add(this.radPageViewPage2);
			this.radPageView1.Controls.Add(this.radPageViewPage3);
			this.radPageView1.Dock = DockStyle.Bottom;
			this.radPageView1.Font = new Font("Tahoma", 9f);
			this.radPageView1.Location = new Point(0, 267);
			this.radPageView1.Name = "radPageView1";
			this.radPageView1.SelectedPage = this.radPageViewPage1;
			this.radPageView1.Size = new System.Drawing.Size(1200, 199);
			this.radPageView1.TabIndex = 20;
			this.radPageView1.Text = "radPageView1";
			this.radPageView1.ThemeName = "Office2010Blue";
			this.radPageView1.ViewMode = PageViewMode.Backstage;
			this.PageHeader.ItemSize = new SizeF(104f, 40f);
			this.PageHeader.ItemType = PageViewItemType.GroupHeaderItem;
			this.PageHeader.Location = new Point(0, 0);
			this.PageHeader.Name = "PageHeader";
			this.PageHeader.Size = new System.Drawing.Size(0, 0);
			this.PageHeader.Text = "۰۰۰";
			this.radPageViewPage1.Controls.Add(this.gridDS);
			this.radPageViewPage1.ItemSize = new SizeF(104f, 45f);
			this.radPageViewPage1.Location = new Point(5, 4);
			this.radPageViewPage1.Name = "radPageViewPage1";
			this.radPageViewPage1.Size = new System.Drawing.Size(891, 191);
			this.radPageViewPage1.Text = "تفکیک مرکز توزیع";
			this.gridDS.AllowEdit = InheritableBoolean.False;
			this.gridDS.AlternatingColors = true;
			this.gridDS.AlternatingRowFormatStyle.BackColor = SystemColors.Menu;
			janusLayoutReference.Instance = componentResourceManager.GetObject("gridDS_DesignTimeLayout_Reference_0.Instance");
			gridEXLayout.LayoutReferences.AddRange(new JanusLayoutReference[] { janusLayoutReference });
			gridEXLayout.LayoutString = componentResourceManager.GetString("gridDS_DesignTimeLayout.LayoutString");
			this.gridDS.DesignTimeLayout = gridEXLayout;
			this.gridDS.Dock = DockStyle.Fill;
			this.gridDS.Font = new Font("Tahoma", 9f);
			this.gridDS.GroupByBoxVisible = false;
			this.gridDS.Location = new Point(0, 0);
			this.gridDS.Name = "gridDS";
			this.gridDS.Size = new System.Drawing.Size(891, 191);
			this.gridDS.TabIndex = 22;
			this.gridDS.TotalRow = InheritableBoolean.True;
			this.radPageViewPage2.Controls.Add(this.gridCustomer);
			this.radPageViewPage2.ItemSize = new SizeF(104f, 45f);
			this.radPageViewPage2.Location = new Point(5, 4);
			this.radPageViewPage2.Name = "radPageViewPage2";
			this.radPageViewPage2.Size = new System.Drawing.Size(733, 191);
			this.radPageViewPage2.Text = "تفکیک مشتری";
			this.gridCustomer.AllowEdit = InheritableBoolean.False;
			this.gridCustomer.AlternatingColors = true;
			this.gridCustomer.AlternatingRowFormatStyle.BackColor = SystemColors.Menu;
			janusLayoutReference1.Instance = componentResourceManager.GetObject("gridCustomer_DesignTimeLayout_Reference_0.Instance");
			gridEXLayout1.LayoutReferences.AddRange(new JanusLayoutReference[] { janusLayoutReference1 });
			gridEXLayout1.LayoutString = componentResourceManager.GetString("gridCustomer_DesignTimeLayout.LayoutString");
			this.gridCustomer.DesignTimeLayout = gridEXLayout1;
			this.gridCustomer.Dock = DockStyle.Fill;
			this.gridCustomer.Font = new Font("Tahoma", 9f);
			this.gridCustomer.GroupByBoxVisible = false;
			this.gridCustomer.Location = new Point(0, 0);
			this.gridCustomer.Name = "gridCustomer";
			this.gridCustomer.Size = new System.Drawing.Size(733, 191);
			this.gridCustomer.TabIndex = 24;
			this.gridCustomer.TotalRow = InheritableBoolean.True;
			this.radPageViewPage3.Controls.Add(this.gridVisitor);
			this.radPageViewPage3.ItemSize = new SizeF(104f, 45f);
			this.radPageViewPage3.Location = new Point(5, 4);
			this.radPageViewPage3.Name = "radPageViewPage3";
			this.radPageViewPage3.Size = new System.Drawing.Size(733, 191);
			this.radPageViewPage3.Text = "تفکیک ویزیتور";
			this.gridVisitor.AllowEdit = InheritableBoolean.False;
			this.gridVisitor.AlternatingColors = true;
			this.gridVisitor.AlternatingRowFormatStyle.BackColor = SystemColors.Menu;
			janusLayoutReference2.Instance = componentResourceManager.GetObject("gridVisitor_DesignTimeLayout_Reference_0.Instance");
			gridEXLayout2.LayoutReferences.AddRange(new JanusLayoutReference[] { janusLayoutReference2 });
			gridEXLayout2.LayoutString = componentResourceManager.GetString("gridVisitor_DesignTimeLayout.LayoutString");
			this.gridVisitor.DesignTimeLayout = gridEXLayout2;
			this.gridVisitor.Dock = DockStyle.Fill;
			this.gridVisitor.Font = new Font("Tahoma", 9f);
			this.gridVisitor.GroupByBoxVisible = false;
			this.gridVisitor.Location = new Point(0, 0);
			this.gridVisitor.Name = "gridVisitor";
			this.gridVisitor.Size = new System.Drawing.Size(733, 191);
			this.gridVisitor.TabIndex = 25;
			this.gridVisitor.TotalRow = InheritableBoolean.True;
			this.gridEX2.AllowEdit = InheritableBoolean.False;
			this.gridEX2.AlternatingColors = true;
			this.gridEX2.AlternatingRowFormatStyle.BackColor = Color.Linen;
			janusLayoutReference3.Instance = componentResourceManager.GetObject("gridEX2_DesignTimeLayout_Reference_0.Instance");
			gridEXLayout3.LayoutReferences.AddRange(new JanusLayoutReference[] { janusLayoutReference3 });
			gridEXLayout3.LayoutString = componentResourceManager.GetString("gridEX2_DesignTimeLayout.LayoutString");
			this.gridEX2.DesignTimeLayout = gridEXLayout3;
			this.gridEX2.Dock = DockStyle.Fill;
			this.gridEX2.Font = new Font("Tahoma", 9f);
			this.gridEX2.GroupByBoxVisible = false;
			this.gridEX2.Location = new Point(0, 78);
			this.gridEX2.Name = "gridEX2";
			this.gridEX2.Size = new System.Drawing.Size(1200, 189);
			this.gridEX2.TabIndex = 21;
			this.gridEX2.TotalRow = InheritableBoolean.True;
			this.gridEX2.RowDoubleClick += new RowActionEventHandler(this.gridEX2_RowDoubleClick);
			this.AutoScaleDimensions = new SizeF(6f, 13f);
			this.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new System.Drawing.Size(1200, 466);
			base.Controls.Add(this.gridEX2);
			base.Controls.Add(this.radPageView1);
			base.Controls.Add(this.radGroupBox1);
			base.Font = new Font("Tahoma", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 178);
			base.Name = "FrmRptProductSales";
			base.RightToLeft = RightToLeft.Yes;
			this.Text = "گزارش فروش کالا";
			((ISupportInitialize)this.radGroupBox1).EndInit();
			this.radGroupBox1.ResumeLayout(false);
			this.radGroupBox1.PerformLayout();
			((ISupportInitialize)this.radButton1).EndInit();
			((ISupportInitialize)this.radButton7).EndInit();
			((ISupportInitialize)this.btnOk).EndInit();
			((ISupportInitialize)this.radPageView1).EndInit();
			this.radPageView1.ResumeLayout(false);
			this.radPageViewPage1.ResumeLayout(false);
			((ISupportInitialize)this.gridDS).EndInit();
			this.radPageViewPage2.ResumeLayout(false);
			((ISupportInitialize)this.gridCustomer).EndInit();
			this.radPageViewPage3.ResumeLayout(false);
			((ISupportInitialize)this.gridVisitor).EndInit();
			((ISupportInitialize)this.gridEX2).EndInit();
			base.ResumeLayout(false);
		}

		/// <summary>
		/// Uses the same sale and return sums as the main query, for one good, grouped by warehouse
		/// and DetailCode1. The DataView sorts by SumPrice from highest to lowest without changing
		/// the table.
		/// </summary>
		private void LoadCustomer(string goodcode)
		{
			var dataTable = Utility.DataAdapter(string.Concat(new string[] { "select tt.InvCode,g.InvName,DetailCode1,DetailDesc1,Amount,Price,RetAmount,RetPrice\r\n,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from \r\n(\r\nselect f.InvCode,f.DetailCode1,f.DetailDesc1,\r\nsum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\nsum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\nsum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\nsum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n from FactV f  where TypeNo in (12,13) and f.StrDate between '", SqlText(this.startdate.TextDate), "' and '", SqlText(this.enddate.TextDate), "' and f.goodcode='", SqlText(goodcode), "'", AllowedInvFilter(), "\r\n group by f.InvCode,f.DetailCode1,f.DetailDesc1) tt inner join Inventory g on g.InvCode=tt.InvCode" }));
			var view = new DataView(dataTable)
			{
				Sort = "SumPrice desc"
			};
			this.gridCustomer.DataSource = view;
		}

		/// <summary>
		/// Groups by warehouse only and binds the table directly, so rows are not sorted.
		/// </summary>
		private void LoadDS(string goodcode)
		{
			var dataTable = Utility.DataAdapter(string.Concat(new string[] { "select tt.InvCode,g.InvName,Amount,Price,RetAmount,RetPrice\r\n,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from \r\n(\r\nselect f.InvCode,\r\nsum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\nsum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\nsum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\nsum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n from FactV f  where TypeNo in (12,13) and f.StrDate between '", SqlText(this.startdate.TextDate), "' and '", SqlText(this.enddate.TextDate), "' and f.goodcode='", SqlText(goodcode), "'", AllowedInvFilter(), "\r\n group by f.InvCode) tt inner join Inventory g on g.InvCode=tt.InvCode" }));
			this.gridDS.DataSource = dataTable;
		}

		/// <summary>
		/// Works like LoadCustomer but groups by DetailCode2 and DetailDesc2.
		/// </summary>
		private void LoadVisitor(string goodcode)
		{
			var dataTable = Utility.DataAdapter(string.Concat(new string[] { "select tt.InvCode,g.InvName,DetailCode2,DetailDesc2,Amount,Price,RetAmount,RetPrice\r\n,(Amount+RetAmount) SumAmount,(Price+RetPrice)SumPrice from \r\n(select f.InvCode,f.DetailCode2,f.DetailDesc2,\r\nsum(case TypeNo  when 12 then f.Amount else 0 end) Amount,\r\nsum(case TypeNo  when 12 then f.Amount*f.fee+f.AddPercent-f.RedPercent else 0 end) Price,\r\nsum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,\r\nsum(case TypeNo  when 13 then (f.Amount*f.fee+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice\r\n from FactV f  where TypeNo in (12,13) and f.StrDate between '", SqlText(this.startdate.TextDate), "' and '", SqlText(this.enddate.TextDate), "' and f.goodcode='", SqlText(goodcode), "'", AllowedInvFilter(), "\r\n group by f.InvCode,f.DetailCode2,f.DetailDesc2) tt inner join Inventory g on g.InvCode=tt.InvCode" }));
			var view = new DataView(dataTable)
			{
				Sort = "SumPrice desc"
			};
			this.gridVisitor.DataSource = view;
		}

		/// <summary>
		/// Exports only the top grid to Excel, not the detail grids.
		/// </summary>
		private void radButton1_Click(object sender, EventArgs e)
		{
			Utility.showExcel(this.gridEX2, false);
		}
	}
}
