/*
 * Lists records from the FactV view whose TypeNo is 12 in a grid, then acts on the row the user
 * picks. Menu items are wired to handlers in InitializeComponent. The load handler builds a WHERE
 * clause from the date range, the three selectors and the number box, and binds the resulting
 * table to gridBasket. The current grid row is the shared state: the detail dialog, the Crystal
 * report print and the Excel export all read from it or from the grid. The detail and print
 * handlers do nothing unless a row with a FactNo value is selected.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace ZenriRia.DistributionSystem.Sales
{
	public class FrmFactHeader : Form
	{
		private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
		private Label label1;
		private Label label2;
		/// <summary>
		/// The TextDate values of startdate and enddate are placed as quoted literals around
		/// f.StrDate in a BETWEEN, so both ends of the range are included.
		/// </summary>
		private IDMCalendar startdate;
		private IDMCalendar enddate;
		private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
		private Label label6;
		private TextBox txtOrderID;
		/// <summary>
		/// Each selector starts with ID "-1" (set in InitializeComponent), and LoadOrder treats
		/// that value as no filter.
		/// </summary>
		private UCSelector ucVisitor;
		private UCSelector ucCustomer;
		private UCSelector ucDS;
		private Label label3;
		private Label label4;
		private Label label5;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem1;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme1;
        private Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme2;
        private Telerik.WinControls.UI.RadMenu radMenu1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem5;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem6;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem8;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem9;
        public AxCrystal.AxCrystalReport DocReport;
        /// <summary>
        /// Bound to the query result in LoadOrder; its current row feeds the detail, print and
        /// stored-procedure handlers by column name.
        /// </summary>
        private Janus.Windows.GridEX.GridEX gridBasket;
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
		
		
		public FrmFactHeader()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
			
		}
		/// <summary>
		/// Wired to radMenuItem1.
		/// </summary>
		private void radButton2_Click(object sender, System.EventArgs e)
		{
            LoadOrder();
		}
        private void LoadOrder()
        {
            // Every fragment starts with " and " because it is appended after the fixed "where
            // f.TypeNo=12 and ... between" clause.
            string strWhere = "";
            // A non-numeric ID adds "and 1=0", so the grid comes back empty. For example, " 42 "
            // trims and parses to " and f.DetailCode1=42", while "A1" yields no rows.
            if (ucCustomer.ID != "-1")
            {
                long customerCode;
                if (long.TryParse(ucCustomer.ID.Trim(), out customerCode))
                    strWhere += " and f.DetailCode1=" + customerCode;
                else
                    strWhere += " and 1=0";
            }
            // The distribution code goes through the @InvCode parameter. That parameter is always
            // supplied below, even when this fragment is not added.
            if (ucDS.ID != "-1")
                strWhere += " and f.InvCode=@InvCode";
            if (ucVisitor.ID != "-1")
            {
                long visitorCode;
                if (long.TryParse(ucVisitor.ID.Trim(), out visitorCode))
                    strWhere += " and f.DetailCode2=" + visitorCode;
                else
                    strWhere += " and 1=0";
            }
            // An empty box adds no invoice-number filter; non-numeric text adds "and 1=0" as with
            // the selectors.
            if (txtOrderID.Text.Trim() != "")
            {
                long factNo;
                if (long.TryParse(txtOrderID.Text.Trim(), out factNo))
                    strWhere += " and f.FactNo=" + factNo;
                else
                    strWhere += " and 1=0";
            }
			// Uses DISTINCT and joins Inventory to get InvName; only the first table of the
			// returned dataset is bound.
			gridBasket.DataSource = Utility.ExecuteDataset(Utility.cnn, CommandType.Text, @"select distinct f.FactNo,f.StrDate,f.InvCode,v.InvName,f.DetailCode1,f.DetailDesc1,f.DetailCode2,f.DetailDesc2
,f.AddTotal Tax,f.RedTotal Dis,f.FactPrice Total,f.GoodTotal,f.TempDocNo,f.FinancYear
 from FactV f inner join Inventory v on f.InvCode=v.InvCode
where f.TypeNo=12 and 
f.StrDate between  '" + QuoteLiteral(startdate.TextDate) + "' and '" + QuoteLiteral(enddate.TextDate) + "' " + strWhere, new SqlParameter("@InvCode", ucDS.ID.Trim())).Tables[0];


		}

        /// <summary>
        /// Doubles single quotes so the value fits inside a T-SQL string literal, and turns null
        /// into an empty string. For example, "a'b" becomes "a''b".
        /// </summary>
        private static string QuoteLiteral(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

		/// <summary>
		/// Wired to radMenuItem9.
		/// </summary>
		private void radButton7_Click(object sender, System.EventArgs e)
		{
			Close();
		}

		private void radButton1_Click(object sender, System.EventArgs e)
		{
			
		}

		private void radButton8_Click(object sender, System.EventArgs e)
		{
		}

		private void radButton4_Click(object sender, System.EventArgs e)
		{
			
		}

		/// <summary>
		/// Wired to radMenuItem5; the guard must come first, because every GetValue below assumes a
		/// selected row.
		/// </summary>
		private void radButton3_Click(object sender, System.EventArgs e)
		{
			if (gridBasket.CurrentRow == null || gridBasket.GetValue("FactNo") == null)
				return;
			FrmShowFactDetail frm=new FrmShowFactDetail();
			frm.orderid=int.Parse(gridBasket.GetValue("FactNo").ToString());
            frm.FinanceYear = gridBasket.GetValue("FinancYear").ToString();
            frm.DSID = gridBasket.GetValue("InvCode").ToString();
            frm.DSName = gridBasket.GetValue("InvName").ToString();
            frm.Customer = gridBasket.GetValue("DetailCode1").ToString();
            frm.CustomerName = gridBasket.GetValue("DetailDesc1").ToString();
            frm.VisitorID = gridBasket.GetValue("DetailCode2").ToString();
            frm.VisitorName = gridBasket.GetValue("DetailDesc2").ToString();
			// Modal, so this handler waits until the detail dialog closes.
			frm.ShowDialog();
		}

        private void radMenuItem4_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Wired to radMenuItem8. It sets the report file, the connection and the query before
        /// Action, since Action = 1 runs the report with whatever is set at that moment.
        /// </summary>
        private void radMenuItem8_Click(object sender, EventArgs e)
        {
            if (gridBasket.CurrentRow == null || gridBasket.GetValue("FactNo") == null)
                return;
            // Show the report
            DocReport.WindowShowPrintSetupBtn = true;
            DocReport.ReportFileName = Application.StartupPath.ToString() +
                @"\Reports\sisRep\SaleFact4.rpt";


            // set file's connection
            JMPUB.clsConnect Con_Str = new JMPUB.clsConnect();
            DocReport.Connect = Con_Str.RepCon;

            // set sql's command
            DocReport.SQLQuery =
                @"SELECT * FROM   FactfnChapone(12,  " + gridBasket.GetValue("FinancYear").ToString() +
                 ", " + gridBasket.GetValue("FactNo").ToString() + " ) FactVuChapone " +
                 "   ORDER BY  FactVuChapone.FactNo ASC";


            // exucet report
            DocReport.Action = 1;
        }	

		private void radMenuItem7_Click(object sender, EventArgs e)
		{

            // Builds four Int parameters for I_spDRFactInsert. Two come from the current row's
            // idGRDB and BaseDate columns, and @Margin and @Award are fixed at 0. The success
            // message shows once ExecuteNonQuery returns.
            SqlParameter[] parameters=new SqlParameter[4];
            for (int i=0;i<parameters.Length;i++)
                parameters[i] = new SqlParameter();
            parameters[0].Value = gridBasket.GetValue("idGRDB").ToString();
            parameters[0].ParameterName = "@InidBase";
            parameters[0].SqlDbType = SqlDbType.Int;
            parameters[1].Value = gridBasket.GetValue("BaseDate").ToString();
            parameters[1].ParameterName = "@FactDate";
            parameters[1].SqlDbType = SqlDbType.Int;
            parameters[2].Value = 0;
            parameters[2].ParameterName = "@Margin";
            parameters[2].SqlDbType = SqlDbType.Int;
            parameters[3].Value = 0;
            parameters[3].ParameterName = "@Award";
            parameters[3].SqlDbType = SqlDbType.Int;
            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "I_spDRFactInsert", parameters);
            MessageBox.Show("سند با موفقیت ثبت شد");
		}

		/// <summary>
		/// Wired to radMenuItem6; it passes the whole grid to Utility.showExcel.
		/// </summary>
		private void radMenuItem6_Click(object sender, EventArgs e)
		{
            Utility.showExcel(gridBasket, false);
		}

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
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
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmFactHeader));
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radMenu1 = new Telerik.WinControls.UI.RadMenu();
            this.radMenuItem1 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem5 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem6 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem8 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem9 = new Telerik.WinControls.UI.RadMenuItem();
            this.label6 = new System.Windows.Forms.Label();
            this.txtOrderID = new System.Windows.Forms.TextBox();
            this.ucVisitor = new ZenriRia.UCSelector();
            this.ucCustomer = new ZenriRia.UCSelector();
            this.ucDS = new ZenriRia.UCSelector();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.startdate = new IDMCalendar();
            this.enddate = new IDMCalendar();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.office2010BlueTheme2 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radMenu1);
            this.radGroupBox1.Controls.Add(this.label6);
            this.radGroupBox1.Controls.Add(this.txtOrderID);
            this.radGroupBox1.Controls.Add(this.ucVisitor);
            this.radGroupBox1.Controls.Add(this.ucCustomer);
            this.radGroupBox1.Controls.Add(this.ucDS);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Controls.Add(this.label5);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.startdate);
            this.radGroupBox1.Controls.Add(this.enddate);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1258, 111);
            this.radGroupBox1.TabIndex = 15;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // radMenu1
            // 
            this.radMenu1.AutoSize = false;
            this.radMenu1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radMenu1.Items.AddRange(new Telerik.WinControls.RadItem[] {
            this.radMenuItem1,
            this.radMenuItem5,
            this.radMenuItem6,
            this.radMenuItem8,
            this.radMenuItem9});
            this.radMenu1.Location = new System.Drawing.Point(2, 18);
            this.radMenu1.Name = "radMenu1";
            this.radMenu1.Size = new System.Drawing.Size(1254, 30);
            this.radMenu1.TabIndex = 36;
            this.radMenu1.Text = "radMenu1";
            this.radMenu1.ThemeName = "ControlDefault";
            // 
            // radMenuItem1
            // 
            this.radMenuItem1.AccessibleDescription = "بازیابی اطلاعات";
            this.radMenuItem1.AccessibleName = "بازیابی اطلاعات";
            this.radMenuItem1.AutoSize = false;
            this.radMenuItem1.Bounds = new System.Drawing.Rectangle(0, 0, 110, 30);
            this.radMenuItem1.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.radMenuItem1.Name = "radMenuItem1";
            this.radMenuItem1.Text = "بازیابی اطلاعات";
            this.radMenuItem1.Click += new System.EventHandler(this.radButton2_Click);
            // 
            // radMenuItem5
            // 
            this.radMenuItem5.AccessibleDescription = "مشاهده درخواست";
            this.radMenuItem5.AccessibleName = "مشاهده درخواست";
            this.radMenuItem5.Image = global::ZenriRia.Properties.Resources._1434297819_Table_16x16;
            this.radMenuItem5.Name = "radMenuItem5";
            this.radMenuItem5.Text = "مشاهده فاکتور  ";
            this.radMenuItem5.Click += new System.EventHandler(this.radButton3_Click);
            // 
            // radMenuItem6
            // 
            this.radMenuItem6.AccessibleDescription = "خروجی اکسل";
            this.radMenuItem6.AccessibleName = "خروجی اکسل";
            this.radMenuItem6.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radMenuItem6.Name = "radMenuItem6";
            this.radMenuItem6.Text = "خروجی اکسل    ";
            this.radMenuItem6.Click += new System.EventHandler(this.radMenuItem6_Click);
            // 
            // radMenuItem8
            // 
            this.radMenuItem8.AccessibleDescription = "جاپ";
            this.radMenuItem8.AccessibleName = "جاپ";
            this.radMenuItem8.Image = global::ZenriRia.Properties.Resources._1434297819_Print_16x16;
            this.radMenuItem8.Name = "radMenuItem8";
            this.radMenuItem8.Text = "چــــــاپ     ";
            this.radMenuItem8.Click += new System.EventHandler(this.radMenuItem8_Click);
            // 
            // radMenuItem9
            // 
            this.radMenuItem9.AccessibleDescription = "خروج";
            this.radMenuItem9.AccessibleName = "خروج";
            this.radMenuItem9.Image = global::ZenriRia.Properties.Resources.db_cancel;
            this.radMenuItem9.Name = "radMenuItem9";
            this.radMenuItem9.Text = "خـــــروج     ";
            this.radMenuItem9.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // label6
            // 
            this.label6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label6.AutoSize = true;
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(508, 85);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(73, 13);
            this.label6.TabIndex = 35;
            this.label6.Text = "شماره فاکتور :";
            // 
            // txtOrderID
            // 
            this.txtOrderID.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.txtOrderID.Location = new System.Drawing.Point(234, 82);
            this.txtOrderID.Name = "txtOrderID";
            this.txtOrderID.Size = new System.Drawing.Size(270, 21);
            this.txtOrderID.TabIndex = 34;
            // 
            // ucVisitor
            // 
            this.ucVisitor.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.ucVisitor.ID = "-1";
            this.ucVisitor.IsContinuGoodCode = false;
            this.ucVisitor.IsGroup = false;
            this.ucVisitor.Location = new System.Drawing.Point(234, 55);
            this.ucVisitor.MultiSelect = false;
            this.ucVisitor.Name = "ucVisitor";
            this.ucVisitor.ShowInfo = false;
            this.ucVisitor.ShowNavigat = true;
            this.ucVisitor.Size = new System.Drawing.Size(270, 22);
            this.ucVisitor.StrWhere = "";
            this.ucVisitor.TabIndex = 33;
            this.ucVisitor.TableName = ZenriRia.UCSelector.TableMainName.Visitor;
            this.ucVisitor.txtIDReadOnly = false;
            this.ucVisitor.Value = "";
            // 
            // ucCustomer
            // 
            this.ucCustomer.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.ucCustomer.ID = "-1";
            this.ucCustomer.IsContinuGoodCode = false;
            this.ucCustomer.IsGroup = false;
            this.ucCustomer.Location = new System.Drawing.Point(606, 82);
            this.ucCustomer.MultiSelect = false;
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.ShowInfo = false;
            this.ucCustomer.ShowNavigat = true;
            this.ucCustomer.Size = new System.Drawing.Size(278, 22);
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TabIndex = 32;
            this.ucCustomer.TableName = ZenriRia.UCSelector.TableMainName.Customer;
            this.ucCustomer.txtIDReadOnly = false;
            this.ucCustomer.Value = "";
            // 
            // ucDS
            // 
            this.ucDS.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.ucDS.ID = "-1";
            this.ucDS.IsContinuGoodCode = false;
            this.ucDS.IsGroup = false;
            this.ucDS.Location = new System.Drawing.Point(606, 54);
            this.ucDS.MultiSelect = false;
            this.ucDS.Name = "ucDS";
            this.ucDS.ShowInfo = false;
            this.ucDS.ShowNavigat = true;
            this.ucDS.Size = new System.Drawing.Size(278, 22);
            this.ucDS.StrWhere = "";
            this.ucDS.TabIndex = 31;
            this.ucDS.TableName = ZenriRia.UCSelector.TableMainName.Distribution;
            this.ucDS.txtIDReadOnly = false;
            this.ucDS.Value = "";
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(508, 59);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(43, 13);
            this.label3.TabIndex = 30;
            this.label3.Text = "ویزیتور :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(888, 87);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(51, 13);
            this.label4.TabIndex = 29;
            this.label4.Text = "مشتری :";
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(888, 59);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(59, 13);
            this.label5.TabIndex = 28;
            this.label5.Text = "مرکز توزیع :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1203, 59);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1203, 86);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = ZenriRia.CalendarType.Grid;
            this.startdate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new System.DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(953, 55);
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
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = ZenriRia.CalendarType.Grid;
            this.enddate.CurrentDateTime = new System.DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new System.DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(953, 83);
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
            // 
            // DocReport
            // 
            this.DocReport.Enabled = true;
            this.DocReport.Location = new System.Drawing.Point(12, 390);
            this.DocReport.Name = "DocReport";
            this.DocReport.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("DocReport.OcxState")));
            this.DocReport.Size = new System.Drawing.Size(28, 28);
            this.DocReport.TabIndex = 18;
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridBasket.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته" +
    " بندی ستون ها</GroupByBoxInfo></LocalizableData>";
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridBasket.GroupTotals = Janus.Windows.GridEX.GroupTotals.ShowAlways;
            this.gridBasket.Location = new System.Drawing.Point(0, 111);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new System.Drawing.Size(1258, 445);
            this.gridBasket.TabIndex = 19;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // FrmFactHeader
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1258, 556);
            this.Controls.Add(this.gridBasket);
            this.Controls.Add(this.DocReport);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmFactHeader";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "مدیریت فاکتورهای فروش";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion

	}
}
