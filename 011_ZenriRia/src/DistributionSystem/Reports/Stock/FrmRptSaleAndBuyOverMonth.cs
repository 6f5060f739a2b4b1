/*
 * A monthly sales-and-purchase report form. The user can pick a supplier and a product in two
 * selectors and then press the search button. That handler builds a SQL query restricted by those
 * picks and loads the result into gridProd. The query returns one row per good in category 11,
 * with sales (returns netted) and purchase amounts and values for months 1 to 12 of the current
 * financial year. The Excel button exports whatever the grid currently shows, so a search is
 * expected to run first.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using ZenriRia.DistributionSystem.Reports.Operation;
using System.Data.OleDb;
using Telerik.WinControls.UI.Localization;
using Janus.Windows.GridEX;
namespace ZenriRia.DistributionSystem.Reports.Stock
{
	/// <summary>
	/// The form holds no report state of its own: each search replaces the grid's data source
	/// wholesale, and the export reads straight from the grid.
	/// </summary>
	public class FrmRptSaleAndBuyOverMonth : System.Windows.Forms.Form
	{

		private string _stockid;
		private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
		private Telerik.WinControls.UI.RadButton radButton7;
		private Telerik.WinControls.UI.RadButton btnOk;
		private UCSelector ucSupplier;
		private UCSelector ucProd;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label4;
		private Telerik.WinControls.UI.RadButton radButton1;
		/// <summary>
		/// The grid is read-only and shows a total row, so each monthly column is also summed at
		/// the bottom.
		/// </summary>
		private Janus.Windows.GridEX.GridEX gridProd;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public FrmRptSaleAndBuyOverMonth()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// The Load handler is attached here rather than in InitializeComponent, so it runs
			// after the designer layout has been applied to the grid.
			this.Load += new EventHandler(FrmStockGoodTrans_Load);
		}

		private void FrmStockGoodTrans_Load(object sender, EventArgs e)
		{
			// The later assignment overrides this one, leaving the two leading columns frozen
			// during horizontal scrolling.
			gridProd.FrozenColumns = 1;
			gridProd.FrozenColumns = 2;

		}
		private void radButton7_Click(object sender, System.EventArgs e)
		{
			this.Close();
		}

		private void rdbDay_CheckedChanged(object sender, System.EventArgs e)
		{
		}

		private void gridBasket_FormattingRow(object sender, Janus.Windows.GridEX.RowLoadEventArgs e)
		{
			
		}

		/// <summary>
		/// Builds the query text, runs it through Utility.DataAdapter and binds the returned data
		/// to the grid, so pressing the button again simply re-queries with the current selector
		/// values.
		/// </summary>
		private void btnOk_Click(object sender, EventArgs e)
		{
			// The same filter fragment is pasted into both the sales and the purchase subqueries,
			// so both halves of the report are restricted identically. An ID of "" or the designer
			// default "-1" adds no condition.
			string filter="";
			// The supplier ID is matched against the Capacity column of GoodGroup. Single quotes
			// are doubled so the value stays one SQL literal; for example, ab'c becomes 'ab''c'.
			if (ucSupplier.ID != "" && ucSupplier.ID != "-1")
				filter += " and t2.Capacity='" + ucSupplier.ID.Replace("'", "''") + "'";
			
			if (ucProd.ID != "" && ucProd.ID != "-1")
				filter+=" and g.goodcode='"+ucProd.ID.Replace("'", "''")+"'";

			Cursor.Current = Cursors.WaitCursor;

			// On the sales side, FactV rows of TypeNo 12 count positive and TypeNo 13 rows are
			// negated, and a row's value is Amount*fee+AddPercent-RedPercent. For example, in
			// month 3 a type-12 row (amount 10, fee 5, add 2, red 1) gives 51 and a type-13 row
			// (amount 2, fee 5) gives -10, so SumAmount03=8 and SumPrice03=41. On the purchase
			// side, GoodRecDlvV rows get sign -2*RDType+3: RDType 1 gives +1 and RDType 2 gives
			// -1. The full outer join keeps goods that appear on only one side. Only the Buy
			// columns are replaced with 0 when missing; sale columns stay NULL.
			this.gridProd.DataSource = Utility.DataAdapter(@"
	DECLARE @BaseDate VARCHAR(10)=(SELECT dbo.SDate(GETDATE()));
	DECLARE @FinancYear CHAR(5)=SUBSTRING(@BaseDate,1,4);

select isnull(t1.GoodCode,t2.GoodCode)GoodCode,isnull(t1.GoodName ,t2.GoodName)GoodName
,t1.SumAmount01,t1.SumPrice01,t1.SumAmount02,t1.SumPrice02,t1.SumAmount03,t1.SumPrice03
,t1.SumAmount04,t1.SumPrice04,t1.SumAmount05,t1.SumPrice05,t1.SumAmount06,t1.SumPrice06
,t1.SumAmount07,t1.SumPrice07,t1.SumAmount08,t1.SumPrice08,t1.SumAmount09,t1.SumPrice09
,t1.SumAmount10,t1.SumPrice10,t1.SumAmount11,t1.SumPrice11,t1.SumAmount12,t1.SumPrice12
,isnull(t2.Amount01,0) BuyAmount01,isnull(t2.Price01,0) BuyPrice01
,isnull(t2.Amount02,0) BuyAmount02,isnull(t2.Price02,0) BuyPrice02
,isnull(t2.Amount03,0) BuyAmount03,isnull(t2.Price03,0) BuyPrice03

,isnull(t2.Amount04,0) BuyAmount04,isnull(t2.Price04,0) BuyPrice04
,isnull(t2.Amount05,0) BuyAmount05,isnull(t2.Price05,0) BuyPrice05
,isnull(t2.Amount06,0) BuyAmount06,isnull(t2.Price06,0) BuyPrice06

,isnull(t2.Amount07,0) BuyAmount07,isnull(t2.Price07,0) BuyPrice07
,isnull(t2.Amount08,0) BuyAmount08,isnull(t2.Price08,0) BuyPrice08
,isnull(t2.Amount09,0) BuyAmount09,isnull(t2.Price09,0) BuyPrice09

,isnull(t2.Amount10,0) BuyAmount10,isnull(t2.Price10,0) BuyPrice10
,isnull(t2.Amount11,0) BuyAmount11,isnull(t2.Price11,0) BuyPrice11
,isnull(t2.Amount12,0) BuyAmount12,isnull(t2.Price12,0) BuyPrice12
 from 
(select tt.GoodCode,g.GoodName,
--sum(case tt.month when 1 then Amount else 0 end)Amount01,
--sum(case tt.month when 1 then Price else 0 end)Price01,
--sum(case tt.month when 1 then RetAmount else 0 end)RetAmount01,
--sum(case tt.month when 1 then RetPrice else 0 end)RetPrice01,
sum(case tt.month when 1 then Amount+RetAmount else 0 end)SumAmount01,
sum(case tt.month when 1 then Price+RetPrice else 0 end)SumPrice01,

--sum(case tt.month when 2 then Amount else 0 end)Amount02,
--sum(case tt.month when 2 then Price else 0 end)Price02,
--sum(case tt.month when 2 then RetAmount else 0 end)RetAmount02,
--sum(case tt.month when 2 then RetPrice else 0 end)RetPrice02,
sum(case tt.month when 2 then Amount+RetAmount else 0 end)SumAmount02,
sum(case tt.month when 2 then Price+RetPrice else 0 end)SumPrice02,

--sum(case tt.month when 3 then Amount else 0 end)Amount03,
--sum(case tt.month when 3 then Price else 0 end)Price03,
--sum(case tt.month when 3 then RetAmount else 0 end)RetAmount03,
--sum(case tt.month when 3 then RetPrice else 0 end)RetPrice03,
sum(case tt.month when 3 then Amount+RetAmount else 0 end)SumAmount03,
sum(case tt.month when 3 then Price+RetPrice else 0 end)SumPrice03,
sum(case tt.month when 4 then Amount+RetAmount else 0 end)SumAmount04,
sum(case tt.month when 4 then Price+RetPrice else 0 end)SumPrice04,
sum(case tt.month when 5 then Amount+RetAmount else 0 end)SumAmount05,
sum(case tt.month when 5 then Price+RetPrice else 0 end)SumPrice05,
sum(case tt.month when 6 then Amount+RetAmount else 0 end)SumAmount06,
sum(case tt.month when 6 then Price+RetPrice else 0 end)SumPrice06,
sum(case tt.month when 7 then Amount+RetAmount else 0 end)SumAmount07,
sum(case tt.month when 7 then Price+RetPrice else 0 end)SumPrice07,
sum(case tt.month when 8 then Amount+RetAmount else 0 end)SumAmount08,
sum(case tt.month when 8 then Price+RetPrice else 0 end)SumPrice08,
sum(case tt.month when 9 then Amount+RetAmount else 0 end)SumAmount09,
sum(case tt.month when 9 then Price+RetPrice else 0 end)SumPrice09,
sum(case tt.month when 10 then Amount+RetAmount else 0 end)SumAmount10,
sum(case tt.month when 10 then Price+RetPrice else 0 end)SumPrice10,
sum(case tt.month when 11 then Amount+RetAmount else 0 end)SumAmount11,
sum(case tt.month when 11 then Price+RetPrice else 0 end)SumPrice11,
sum(case tt.month when 12 then Amount+RetAmount else 0 end)SumAmount12,
sum(case tt.month when 12 then Price+RetPrice else 0 end)SumPrice12
 from 
(select f.GoodCode,f.month,
sum(case TypeNo  when 12 then f.Amount else 0 end) Amount,
sum(case TypeNo  when 12 then (f.Amount*f.fee)+f.AddPercent-f.RedPercent else 0 end) Price,
sum(case TypeNo  when 13 then f.Amount*-1 else 0 end) RetAmount,
sum(case TypeNo  when 13 then ((f.Amount*f.fee)+f.AddPercent-f.RedPercent)*-1 else 0 end) RetPrice
 from FactV f where TypeNo in (12,13) and f.FinancYear =@FinancYear  
-- and (f.FactDate between 16072 and 16438)
group by f.GoodCode,f.month) tt inner join Good g on g.GoodCode=tt.GoodCode
   INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId and g.CatCode=11
   WHERE g.CatCode=11 " + filter + @"
   group by  tt.GoodCode,g.GoodName) t1 full outer join
   (select aa.GoodCode,g.GoodName,
sum(case aa.RDMonth when 1 then AmountBuy else 0 end)Amount01,
sum(case aa.RDMonth when 1 then PriceBuy else 0 end)Price01,
sum(case aa.RDMonth when 2 then AmountBuy else 0 end)Amount02,
sum(case aa.RDMonth when 2 then PriceBuy else 0 end)Price02,
sum(case aa.RDMonth when 3 then AmountBuy else 0 end)Amount03,
sum(case aa.RDMonth when 3 then PriceBuy else 0 end)Price03
,
sum(case aa.RDMonth when 4 then AmountBuy else 0 end)Amount04,
sum(case aa.RDMonth when 4 then PriceBuy else 0 end)Price04,
sum(case aa.RDMonth when 5 then AmountBuy else 0 end)Amount05,
sum(case aa.RDMonth when 5 then PriceBuy else 0 end)Price05,
sum(case aa.RDMonth when 6 then AmountBuy else 0 end)Amount06,
sum(case aa.RDMonth when 6 then PriceBuy else 0 end)Price06
,
sum(case aa.RDMonth when 7 then AmountBuy else 0 end)Amount07,
sum(case aa.RDMonth when 7 then PriceBuy else 0 end)Price07,
sum(case aa.RDMonth when 8 then AmountBuy else 0 end)Amount08,
sum(case aa.RDMonth when 8 then PriceBuy else 0 end)Price08,
sum(case aa.RDMonth when 9 then AmountBuy else 0 end)Amount09,
sum(case aa.RDMonth when 9 then PriceBuy else 0 end)Price09
,
sum(case aa.RDMonth when 10 then AmountBuy else 0 end)Amount10,
sum(case aa.RDMonth when 10 then PriceBuy else 0 end)Price10,
sum(case aa.RDMonth when 11 then AmountBuy else 0 end)Amount11,
sum(case aa.RDMonth when 11 then PriceBuy else 0 end)Price11,
sum(case aa.RDMonth when 12 then AmountBuy else 0 end)Amount12,
sum(case aa.RDMonth when 12 then PriceBuy else 0 end)Price12
 from
(
SELECT   G.GoodCode, g.RDMonth,
	  cast (sum( (-2 * G.RDType +3 ) *  G.Amount) as bigint) AS AmountBuy ,
	  cast (sum(( (-2 * G.RDType +3 ) *  G.Amount)*g.Price) as bigint) AS PriceBuy 
FROM GoodRecDlvV G 
      where G.FinancYear=@FinancYear  and 
	 -- (g.RDDate between 16072 and 16438) and
rdclasscode in ( 1,2) 
	  group by  G.GoodCode, g.RDMonth) aa
	  inner join Good g on g.GoodCode=aa.GoodCode
	   INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId and g.CatCode=11 
   WHERE g.CatCode=11  " + filter + @"
	  group by aa.GoodCode,g.GoodName)t2 on t1.GoodCode=t2.GoodCode ");

			// Puts the normal cursor back once the grid has been bound.
			Cursor.Current = Cursors.Default;
		}
		private void gridBasket_RowDoubleClick(object sender, Janus.Windows.GridEX.RowActionEventArgs e)
		{
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Releases designer-created components only on an explicit dispose, not during
			// finalization.
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			// The base Form still releases its controls and window handle in both cases.
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			Janus.Windows.GridEX.GridEXLayout gridProd_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptSaleAndBuyOverMonth));
			this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
			this.radButton1 = new Telerik.WinControls.UI.RadButton();
			this.radButton7 = new Telerik.WinControls.UI.RadButton();
			this.btnOk = new Telerik.WinControls.UI.RadButton();
			this.ucSupplier = new ZenriRia.UCSelector();
			this.ucProd = new ZenriRia.UCSelector();
			this.label3 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.gridProd = new Janus.Windows.GridEX.GridEX();
			((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
			this.radGroupBox1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
			this.SuspendLayout();
			// 
			// radGroupBox1
			// 
			this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping;
			this.radGroupBox1.BackColor = System.Drawing.Color.LightSkyBlue;
			this.radGroupBox1.Controls.Add(this.radButton1);
			this.radGroupBox1.Controls.Add(this.radButton7);
			this.radGroupBox1.Controls.Add(this.btnOk);
			this.radGroupBox1.Controls.Add(this.ucSupplier);
			this.radGroupBox1.Controls.Add(this.ucProd);
			this.radGroupBox1.Controls.Add(this.label3);
			this.radGroupBox1.Controls.Add(this.label4);
			this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
			this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
			this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
			this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
			this.radGroupBox1.HeaderText = "مشخصات ";
			this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
			this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
			this.radGroupBox1.Name = "radGroupBox1";
			this.radGroupBox1.Size = new System.Drawing.Size(1117, 86);
			this.radGroupBox1.TabIndex = 3;
			this.radGroupBox1.Text = "مشخصات ";
			this.radGroupBox1.ThemeName = "ControlDefault";
			// 
			// radButton1
			// 
			this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
			this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
			this.radButton1.Location = new System.Drawing.Point(454, 26);
			this.radButton1.Name = "radButton1";
			this.radButton1.Size = new System.Drawing.Size(148, 48);
			this.radButton1.TabIndex = 47;
			this.radButton1.Text = "خروجی اکسل";
			this.radButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
			this.radButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
			this.radButton1.ThemeName = "Breeze";
			this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
			// 
			// radButton7
			// 
			this.radButton7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
			this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
			this.radButton7.Location = new System.Drawing.Point(301, 26);
			this.radButton7.Name = "radButton7";
			this.radButton7.Size = new System.Drawing.Size(145, 49);
			this.radButton7.TabIndex = 41;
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
			this.btnOk.Location = new System.Drawing.Point(609, 26);
			this.btnOk.Name = "btnOk";
			this.btnOk.Size = new System.Drawing.Size(145, 49);
			this.btnOk.TabIndex = 40;
			this.btnOk.Text = "بازیابی اطلاعات";
			this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
			this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
			this.btnOk.ThemeName = "Breeze";
			this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
			// 
			// ucSupplier
			// 
			this.ucSupplier.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.ucSupplier.ID = "-1";
			this.ucSupplier.Location = new System.Drawing.Point(760, 26);
			this.ucSupplier.MultiSelect = false;
			this.ucSupplier.Name = "ucSupplier";
			this.ucSupplier.Size = new System.Drawing.Size(278, 22);
			this.ucSupplier.StrWhere = "";
			this.ucSupplier.TabIndex = 39;
			this.ucSupplier.TableName = ZenriRia.UCSelector.TableMainName.Supplier;
			this.ucSupplier.Value = "";
			// 
			// ucProd
			// 
			this.ucProd.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.ucProd.ID = "-1";
			this.ucProd.Location = new System.Drawing.Point(760, 53);
			this.ucProd.MultiSelect = false;
			this.ucProd.Name = "ucProd";
			this.ucProd.Size = new System.Drawing.Size(278, 22);
			this.ucProd.StrWhere = "";
			this.ucProd.TabIndex = 38;
			this.ucProd.TableName = ZenriRia.UCSelector.TableMainName.Product;
			this.ucProd.Value = "";
			// 
			// label3
			// 
			this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.label3.AutoSize = true;
			this.label3.ForeColor = System.Drawing.Color.Black;
			this.label3.Location = new System.Drawing.Point(1043, 30);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(65, 13);
			this.label3.TabIndex = 37;
			this.label3.Text = "تامین کننده :";
			// 
			// label4
			// 
			this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.label4.AutoSize = true;
			this.label4.ForeColor = System.Drawing.Color.Black;
			this.label4.Location = new System.Drawing.Point(1043, 58);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(29, 13);
			this.label4.TabIndex = 36;
			this.label4.Text = "کالا :";
			// 
			// gridProd
			// 
			this.gridProd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
			this.gridProd.AlternatingColors = true;
			this.gridProd.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
			gridProd_DesignTimeLayout.LayoutString = resources.GetString("gridProd_DesignTimeLayout.LayoutString");
			this.gridProd.DesignTimeLayout = gridProd_DesignTimeLayout;
			this.gridProd.Dock = System.Windows.Forms.DockStyle.Fill;
			this.gridProd.GroupByBoxVisible = false;
			this.gridProd.Location = new System.Drawing.Point(0, 86);
			this.gridProd.Name = "gridProd";
			this.gridProd.Size = new System.Drawing.Size(1117, 367);
			this.gridProd.TabIndex = 14;
			this.gridProd.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
			// 
			// FrmRptSaleAndBuyOverMonth
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1117, 453);
			this.ControlBox = false;
			this.Controls.Add(this.gridProd);
			this.Controls.Add(this.radGroupBox1);
			this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
			this.Name = "FrmRptSaleAndBuyOverMonth";
			this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "گزارش خرید و فروش ماهیانه";
			((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
			this.radGroupBox1.ResumeLayout(false);
			this.radGroupBox1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Hands the grid itself, not a separate query result, to the export helper, so the export
		/// contains the last search result as displayed.
		/// </summary>
		private void radButton1_Click(object sender, EventArgs e)
		{
			Utility.showExcel(gridProd, false); 
		}

	}
}
