/*
 * Shows a per-good monthly report for one financial year typed into the year box. On the search
 * button it validates the year, runs one of two SQL queries through Utility.DataAdapter and binds
 * the resulting DataTable to the grid. Both queries pivot GoodRecDlvV movements into twelve m
 * columns and twelve s columns, each for its own pair of TypeNo values. With the check box ticked,
 * the query also joins a month-by-month stock balance for goods with catcode 11. The Excel button
 * hands the grid to Utility.showExcel, so it exports whatever the last search loaded.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Drawing.Text;
using System.Resources;
using System.Windows.Forms;
using System.Security.Cryptography.X509Certificates;
using System.Xml.Serialization;
using Janus.Windows.GridEX;
using System.Linq;
using Telerik.WinControls;
using System.Drawing.Design;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.Primitives;
using Telerik.WinControls.UI;
using Telerik.WinControls.UI.Localization;

namespace ZenriRia.DistributionSystem.Reports.Commercial
{
    public class FrmRptGoodSalesStockPromotion : Form
    {
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme1;
        private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme2;
        private RadGroupBox radGroupBox1;
        private RadButton radButton7;
        private RadButton btnOk;
        private RadButton radButton1;
        /// <summary>
        /// Read-only grid whose column layout comes from a design-time layout string in the form
        /// resources; its DataSource is replaced on every search.
        /// </summary>
        private GridEX gridBatch;
        private Label label1;
        /// <summary>
        /// Year input; its drop-down style is Simple, so any text can be typed and btnOk_Click
        /// validates it instead of relying on the listed items.
        /// </summary>
        private ComboBox comboBox1;
        /// <summary>
        /// Picks which of the two queries btnOk_Click runs; it is read only when the search runs,
        /// so toggling it alone does not refresh the grid.
        /// </summary>
        private CheckBox checkBox1;
        /// <summary>
        /// InitializeComponent never assigns this, so it stays null and Dispose skips it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        public FrmRptGoodSalesStockPromotion()
        {
            this.InitializeComponent();
            // The Load handler has an empty body, so opening the form runs no query and the grid
            // stays empty until the search button is pressed.
            this.Load += FrmRptSalesFactDetails_Load;
        }

        void FrmRptSalesFactDetails_Load(object sender, EventArgs e)
        {

        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            // Close on a form shown non-modally also disposes it, releasing the loaded table with
            // the grid.
            Close();
        }

        private void btnOk_Click(object sender, EventArgs e)
        {
            // Empty or blank text and anything shorter than four characters stops here with a
            // message, and focus goes back to the year box.
            if (comboBox1.Text.Trim() == "" || comboBox1.Text.Length < 4)
            {
                MessageBox.Show("فرمت 4 رقمی سال وارد گردد");
                comboBox1.Focus();
                return;
            }
            // This trimmed copy is used both for the digit check and, in quotes, as the FinancYear
            // value inside the SQL text.
            string finYear = comboBox1.Text.Trim();
            // Any character outside 0–9 in the trimmed text is refused, so the value spliced into
            // the queries holds only digits; "1395" passes, "13a5" is rejected.
            if (finYear.Any(c => c < '0' || c > '9'))
            {
                MessageBox.Show("فرمت 4 رقمی سال وارد گردد");
                comboBox1.Focus();
                return;
            }
            // Wait cursor for the duration of the synchronous query; it is set back after the grid
            // is bound.
            Cursor.Current = Cursors.WaitCursor;

            DataTable tblsalefrct = new DataTable();

            // When ticked, t1 is right-joined to t2, built from A_MonthLimit rows of the year
            // cross-joined with goods of catcode 11. For each month row, stock is the signed sum
            // of GoodRecDlv amounts for that good in the same financial year with RDDate up to the
            // row's EndDay. ss1–ss12 then pivot these by Month. Because of the right join, every
            // such good appears even with no movements, and isnull turns its missing m and s
            // values into 0. Goods outside catcode 11 are dropped.
            if (checkBox1.Checked)
            { 
                  // t1 groups the year's GoodRecDlvV rows by GoodCode. Each mN sums
                  // (-2*RDType+3)*amount over rows with TypeNo 1806 or 1811 whose strdate
                  // characters 6–7 equal N, then negates the sum and casts it to bigint; sN does
                  // the same for TypeNo 1803 or 1810. The factor maps RDType 1 to +1 and RDType 2
                  // to −1. For example, month-3 rows with amount 10 at RDType 2 and amount 4 at
                  // RDType 1 give m3 = −(−10 + 4) = 6.
                  tblsalefrct = Utility.DataAdapter(@"
select t2.*,isnull(t1.m1,0)m1,isnull(t1.m2,0)m2,isnull(t1.m3,0)m3,isnull(t1.m4,0)m4,isnull(t1.m5,0)m5
,isnull(t1.m6,0)m6,isnull(t1.m7,0)m7,isnull(t1.m8,0)m8,isnull(t1.m9,0)m9
,isnull(t1.m10,0)m10,isnull(t1.m11,0)m11,isnull(t1.m12,0)m12
,isnull(t1.s1,0)s1,isnull(t1.s2,0)s2,isnull(t1.s3,0)s3,isnull(t1.s4,0)s4,isnull(t1.s5,0)s5
,isnull(t1.s6,0)s6,isnull(t1.s7,0)s7,isnull(t1.s8,0)s8,isnull(t1.s9,0)s9
,isnull(t1.s10,0)s10,isnull(t1.s11,0)s11,isnull(t1.s12,0)s12
from 
(select GoodCode
,cast(sum(case when substring(strdate,6,2)=1 and TypeNo in (1806,1811) then (-2 * RDType +3)*amount else 0 end)*-1 as bigint) m1
,cast(sum(case when substring(strdate,6,2)=2 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m2
,cast(sum(case when substring(strdate,6,2)=3 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m3
,cast(sum(case when substring(strdate,6,2)=4 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m4
,cast(sum(case when substring(strdate,6,2)=5 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m5
,cast(sum(case when substring(strdate,6,2)=6 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m6
,cast(sum(case when substring(strdate,6,2)=7 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m7
,cast(sum(case when substring(strdate,6,2)=8 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m8
,cast(sum(case when substring(strdate,6,2)=9 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m9
,cast(sum(case when substring(strdate,6,2)=10 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m10
,cast(sum(case when substring(strdate,6,2)=11 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m11
,cast(sum(case when substring(strdate,6,2)=12 and TypeNo in (1806,1811)  then  (-2 * RDType +3 )*amount else 0 end)*-1 as bigint)m12

,cast(sum(case when substring(strdate,6,2)=1 and TypeNo in (1803,1810) then (-2 * RDType +3)*amount else 0 end)*-1  as bigint) s1
,cast(sum(case when substring(strdate,6,2)=2 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s2
,cast(sum(case when substring(strdate,6,2)=3 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s3
,cast(sum(case when substring(strdate,6,2)=4 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s4
,cast(sum(case when substring(strdate,6,2)=5 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s5
,cast(sum(case when substring(strdate,6,2)=6 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s6
,cast(sum(case when substring(strdate,6,2)=7 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s7
,cast(sum(case when substring(strdate,6,2)=8 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s8
,cast(sum(case when substring(strdate,6,2)=9 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s9
,cast(sum(case when substring(strdate,6,2)=10 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s10
,cast(sum(case when substring(strdate,6,2)=11 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s11
,cast(sum(case when substring(strdate,6,2)=12 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s12

 from GoodRecDlvV where TypeNo in (1806,1811,1803,1810) 
and FinancYear='" + finYear + @"' group by GoodCode ) t1 
right outer join (
select goodcode,goodname,
sum(case MonthID when 1 then stock else 0 end) ss1,
sum(case MonthID when 2 then stock else 0 end) ss2,
sum(case MonthID when 3 then stock else 0 end) ss3,
sum(case MonthID when 4 then stock else 0 end) ss4,
sum(case MonthID when 5 then stock else 0 end) ss5,
sum(case MonthID when 6 then stock else 0 end) ss6,
sum(case MonthID when 7 then stock else 0 end) ss7,
sum(case MonthID when 8 then stock else 0 end) ss8,
sum(case MonthID when 9 then stock else 0 end) ss9,
sum(case MonthID when 10 then stock else 0 end) ss10,
sum(case MonthID when 11 then stock else 0 end) ss11,
sum(case MonthID when 12 then stock else 0 end) ss12 from (
select [Month] MonthID,goodcode,goodcode +' : '+goodname GoodName,
cast(isnull((SELECT    SUM( (-2 * H.RDType +3 ) *  G.Amount)  AS Stock 
FROM dbo.GoodRecDlv G join GoodRecDlvH  H on G.idRd =  H.idRD
WHERE H.FinancYear = a.FinancYear AND H.RDDate <= a.EndDay and G.goodcode=gg.goodcode  ) ,0) as bigint) stock
from  A_MonthLimit a cross join good gg where FinancYear='" + finYear + @"' and catcode=11)aa group by goodcode,goodname)
 t2 on t1.GoodCode=t2.GoodCode");

            }
            else
            {
                // Without the check box only t1 is used, so only goods with at least one movement
                // of the four TypeNo values in the year appear, and there are no stock columns.
                // GoodCode and GoodName are joined as "code : name" here, the same format the
                // checked query builds inside t2. Grouping is by both code and name, so one code
                // under two names yields two rows.
                tblsalefrct = Utility.DataAdapter(@"select t1.GoodCode+' : ' +t1.GoodName GoodName,isnull(t1.m1,0)m1,isnull(t1.m2,0)m2,isnull(t1.m3,0)m3,isnull(t1.m4,0)m4,isnull(t1.m5,0)m5
,isnull(t1.m6,0)m6,isnull(t1.m7,0)m7,isnull(t1.m8,0)m8,isnull(t1.m9,0)m9
,isnull(t1.m10,0)m10,isnull(t1.m11,0)m11,isnull(t1.m12,0)m12
,isnull(t1.s1,0)s1,isnull(t1.s2,0)s2,isnull(t1.s3,0)s3,isnull(t1.s4,0)s4,isnull(t1.s5,0)s5
,isnull(t1.s6,0)s6,isnull(t1.s7,0)s7,isnull(t1.s8,0)s8,isnull(t1.s9,0)s9
,isnull(t1.s10,0)s10,isnull(t1.s11,0)s11,isnull(t1.s12,0)s12
from 
(select GoodCode,GoodName
,cast(sum(case when substring(strdate,6,2)=1 and TypeNo in (1806,1811) then (-2 * RDType +3)*amount else 0 end)*-1 as bigint) m1
,cast(sum(case when substring(strdate,6,2)=2 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m2
,cast(sum(case when substring(strdate,6,2)=3 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m3
,cast(sum(case when substring(strdate,6,2)=4 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m4
,cast(sum(case when substring(strdate,6,2)=5 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m5
,cast(sum(case when substring(strdate,6,2)=6 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m6
,cast(sum(case when substring(strdate,6,2)=7 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m7
,cast(sum(case when substring(strdate,6,2)=8 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m8
,cast(sum(case when substring(strdate,6,2)=9 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m9
,cast(sum(case when substring(strdate,6,2)=10 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m10
,cast(sum(case when substring(strdate,6,2)=11 and TypeNo in (1806,1811)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)m11
,cast(sum(case when substring(strdate,6,2)=12 and TypeNo in (1806,1811)  then  (-2 * RDType +3 )*amount else 0 end)*-1 as bigint)m12

,cast(sum(case when substring(strdate,6,2)=1 and TypeNo in (1803,1810) then (-2 * RDType +3)*amount else 0 end)*-1  as bigint) s1
,cast(sum(case when substring(strdate,6,2)=2 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s2
,cast(sum(case when substring(strdate,6,2)=3 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s3
,cast(sum(case when substring(strdate,6,2)=4 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s4
,cast(sum(case when substring(strdate,6,2)=5 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s5
,cast(sum(case when substring(strdate,6,2)=6 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s6
,cast(sum(case when substring(strdate,6,2)=7 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s7
,cast(sum(case when substring(strdate,6,2)=8 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s8
,cast(sum(case when substring(strdate,6,2)=9 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s9
,cast(sum(case when substring(strdate,6,2)=10 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s10
,cast(sum(case when substring(strdate,6,2)=11 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s11
,cast(sum(case when substring(strdate,6,2)=12 and TypeNo in (1803,1810)  then (-2 * RDType +3)*amount else 0 end)*-1 as bigint)s12

 from GoodRecDlvV where TypeNo in (1806,1811,1803,1810) 
and FinancYear='" + finYear + @"' group by GoodCode,GoodName ) t1 ");
                
            }




            // Replaces the grid's previous result with the new table; the Excel button reads from
            // this grid.
            gridBatch.DataSource = tblsalefrct;
            Cursor.Current = Cursors.Default;
        }

        private void radButton1_Click(object sender, EventArgs e)
        {
            // Exports the grid's current contents through Utility.showExcel; before any search the
            // grid has nothing loaded.
            Utility.showExcel(gridBatch, false);
        }

        private void gridEX1_LoadingRow(object sender, RowLoadEventArgs e)
        {

        }

        private void gridEX1_LinkClicked(object sender, ColumnActionEventArgs e)
        {

        }

        private void gridBatch_LoadingRow(object sender, RowLoadEventArgs e)
        {

        }

        /// <summary>
        /// Since components stays null, only base.Dispose does work here, disposing the controls
        /// placed on the form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates and places the controls. The group box is docked to the top and the grid fills
        /// the rest, and the grid layout is read from the resource string. The three button click
        /// handlers are wired here, and the form is set to right-to-left. The constructor calls
        /// this before adding the Load handler, so every field exists before any event can fire.
        /// </summary>
        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout gridBatch_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmRptGoodSalesStockPromotion));
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.checkBox1 = new System.Windows.Forms.CheckBox();
            this.label1 = new System.Windows.Forms.Label();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.gridBatch = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.checkBox1);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.comboBox1);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.radButton7);
            this.radGroupBox1.Controls.Add(this.btnOk);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1240, 74);
            this.radGroupBox1.TabIndex = 18;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // checkBox1
            // 
            this.checkBox1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.checkBox1.AutoSize = true;
            this.checkBox1.Location = new System.Drawing.Point(1042, 50);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Size = new System.Drawing.Size(137, 17);
            this.checkBox1.TabIndex = 48;
            this.checkBox1.Text = "اجرای گزارش با موجودی";
            this.checkBox1.UseVisualStyleBackColor = true;
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(1184, 27);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(35, 13);
            this.label1.TabIndex = 47;
            this.label1.Text = "سال :";
            // 
            // comboBox1
            // 
            this.comboBox1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.comboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple;
            this.comboBox1.FormattingEnabled = true;
            this.comboBox1.Items.AddRange(new object[] {
            "1390",
            "1391",
            "1392",
            "1393",
            "1394",
            "1395",
            "1396"});
            this.comboBox1.Location = new System.Drawing.Point(1042, 23);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(136, 21);
            this.comboBox1.TabIndex = 46;
            // 
            // radButton1
            // 
            this.radButton1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.radButton1.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton1.Location = new System.Drawing.Point(719, 21);
            this.radButton1.Name = "radButton1";
            this.radButton1.Size = new System.Drawing.Size(143, 47);
            this.radButton1.TabIndex = 45;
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
            this.radButton7.Location = new System.Drawing.Point(567, 21);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(143, 47);
            this.radButton7.TabIndex = 35;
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
            this.btnOk.Location = new System.Drawing.Point(872, 21);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(143, 47);
            this.btnOk.TabIndex = 34;
            this.btnOk.Text = "بازیابی اطلاعات";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // gridBatch
            // 
            this.gridBatch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBatch.AlternatingColors = true;
            this.gridBatch.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.LavenderBlush;
            gridBatch_DesignTimeLayout.LayoutString = resources.GetString("gridBatch_DesignTimeLayout.LayoutString");
            this.gridBatch.DesignTimeLayout = gridBatch_DesignTimeLayout;
            this.gridBatch.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBatch.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridBatch.GroupByBoxVisible = false;
            this.gridBatch.Location = new System.Drawing.Point(0, 74);
            this.gridBatch.Name = "gridBatch";
            this.gridBatch.Size = new System.Drawing.Size(1240, 587);
            this.gridBatch.TabIndex = 19;
            // 
            // FrmRptGoodSalesStockPromotion
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1240, 661);
            this.Controls.Add(this.gridBatch);
            this.Controls.Add(this.radGroupBox1);
            this.Name = "FrmRptGoodSalesStockPromotion";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "گزارش فروش - موجودی - جوایز";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBatch)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
