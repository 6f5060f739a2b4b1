/*
 * Shows a small Windows Forms screen whose first button loads connection settings from a
 * Config.mdb Access file, opens the shared database connections and builds an invoice for the
 * configured company. The click handler calls JMSqlConnection, which finds Config.mdb and has
 * SqlConDB copy the ConnectionInfo key/value rows into ref strings. JMSqlConnection then strips
 * any "key=" prefixes and writes the server, database, DSN, report path and connection strings
 * into static Pub1 fields. The handler loads the financial year and queries Z_Config only after
 * JMSqlConnection has opened Pub1.MyCn2 and Pub1.MyCn and returned true.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.IO;
using System.Windows.Forms.VisualStyles;
using System.Reflection;
using System.Security.AccessControl;
using System.Security.Principal;
using JMPUB;
using SalesInvoice.Biz;

using DevExpress.XtraPrinting;
using DevExpress.XtraReports.UI;
using System.Drawing.Design;
using System.Data.OleDb;
using System.Data.SqlClient;
using Timer = System.Windows.Forms.Timer;
namespace SalesInvoiceA4.SalesInvoiceA4
{
    public class frmtestRep : Form
    {
        private Button CmdFact;
        private Button CmdRet;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public frmtestRep()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Stops early when JMSqlConnection returns false; an exception from opening a connection
        /// is not caught here. HDt is passed to Invoice empty, with 1 and the company name taken
        /// from the first Z_Config row.
        /// </summary>
        private void CmdFact_Click(object sender, EventArgs e)
        {
            string Sql;
            IDbTransaction mytran = null;
            string mes = "";
            Int16 ExecWait = 1;
            int TimeOut = 200;
            bool ReConn = false;
            bool detectcmd = false;
            DataTable HDt;

            if (JMSqlConnection() == false)
            {
                return;
            }
            // Runs after the connection step because Pub1 server, database and connection fields
            // are filled there.
            Pub1.objYear.FinancYearLoad("");

            HDt = new DataTable();

            Sql = "SELECT TOP 1 CompanyName  FROM Z_Config";
            DataTable Dt7 = SQLLib.SelectX(ref Sql, ref mytran, ref mes,
                                                      ref detectcmd, ref ExecWait, ref TimeOut, ref ReConn, false, 3600); //there is no wait
            // Rows[0] throws if Z_Config has no rows, so at least one row is required.
            string compname = Dt7.Rows[0]["CompanyName"].ToString();
            Invoice oInvoice = new Invoice(HDt, 1, compname);
        }
        /// <summary>
        /// Returns false only when Config.mdb is found in the parent folder but not beside the
        /// executable. Otherwise it fills the Pub1 settings, opens both shared connections and
        /// returns true. A failed Open throws instead of returning false.
        /// </summary>
        private bool JMSqlConnection()
        {
            Pub1.MyCn = new SqlConnection();
            string TSN = "";
            string TDBName = "";
            string TRepPath = "";
            string TDSNName = "";
            string TSyncSN = "";
            string TSyncDBName = "";
            string TSMSCenter = "";
            string errmsg = "";
            // Builds the path by removing the executable's file name from its full path. Both
            // SqlConDB calls below read this path, whichever branch is taken.
            string filepath1 = Assembly.GetEntryAssembly().Location.Replace("\\SalesInvoiceA4.exe", "") + "\\Config.mdb";
            string p = Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "..\\");
            DirectoryInfo d = new DirectoryInfo(p);
            // Looks in the folder above the executable. With no match there, the local path is
            // used without checking that it exists.
            FileInfo[] Files = d.GetFiles("Config.mdb");
            if (Files.Length == 0)
            {
                SqlConDB(filepath1, ref TDSNName, ref TSN, ref TDBName, ref TRepPath, ref TSyncSN, ref TSyncDBName, ref TSMSCenter, ref errmsg);


            }
            else
            {
                if (System.IO.File.Exists(Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "Config.mdb")))
                {
                    SqlConDB(filepath1, ref TDSNName, ref TSN, ref TDBName, ref TRepPath, ref TSyncSN, ref TSyncDBName, ref TSMSCenter, ref errmsg);
                }
                else
                {
                    MessageBox.Show("Config.mdb NOT FOUND");
                    return false;
                }
            }

            string result = "";
            if (Pub1.SystemID<=0)
            {
                result = Pub1.objConnect.SysDetect(Application.ProductName).ToString();
                // Keeps the text after the first '=' found from index 1 on, e.g. "X=5" gives 5.
                // Int16.Parse throws if that text is not a number.
                Pub1.mvarSystemCode = Int16.Parse(result.Substring(result.IndexOf("=", 1) + 1).ToString());
                Pub1.SystemID = Pub1.mvarSystemCode;
            }
            else
            {
                result = Pub1.SystemID.ToString();
                Pub1.mvarSystemCode = Pub1.SystemID;
            }

            // If there is no '=' after the first character, the whole value is kept. Otherwise the
            // result starts just after the '='.
            TSN = TSN.Substring(TSN.IndexOf("=", 1) == -1 ? 0 : TSN.IndexOf("=", 1) + 1);
            TDBName = TDBName.Substring(TDBName.IndexOf("=", 1) == -1 ? 0 : TDBName.IndexOf("=", 1) + 1);
            TDSNName = TDSNName.Substring(TDSNName.IndexOf("=", 1) == -1 ? 0 : TDSNName.IndexOf("=", 1) + 1);
            // A non-empty ReportDirPath from the config is used, after any key prefix. An empty
            // one stays empty and falls back to the Reports folder below.
            if (TRepPath != "")
            {
                TRepPath = TRepPath.Substring(TRepPath.IndexOf("=", 1) == -1 ? 0 : TRepPath.IndexOf("=", 1) + 1);
            }

            if (TSyncSN != "")
                TSyncSN = TSyncSN.Substring((TSyncSN.IndexOf("=", 1) == -1 ? 0 : TSyncSN.IndexOf("=", 1)) + 1);
            if (TSyncDBName != "")
                TSyncDBName = TSyncDBName.Substring((TSyncDBName.IndexOf("=", 1) == -1 ? 0 : TSyncDBName.IndexOf("=", 1)) + 1);
            if (TSMSCenter != "")
                Pub1.objConnect.SetSmsCenter = (TSMSCenter.Substring((TSMSCenter.IndexOf("=", 1) == -1 ? 0 : TSMSCenter.IndexOf("=", 1)) + 1));

            Pub1.mvarODBCName = TDSNName.Trim();
            Pub1.mvarServerName = TSN.Trim();
            Pub1.mvarDatabaseName = TDBName.Trim();
            // mvarRepCon uses the server name after "DSN=", while mvarODBCRepConnect below uses
            // the ODBC DSN name. Both get a login appended further down.
            Pub1.mvarRepCon = "DSN=" + TSN.Trim() + ";DSQ=" + TDBName.Trim();
            Pub1.mvarSyncServerName = TSyncSN.Trim();
            Pub1.mvarSyncDatabaseName = TSyncDBName.Trim();
            Pub1.mvarODBCRepConnect = "DSN=" + TDSNName.Trim() + ";DSQ=" + TDBName.Trim();
            SqlConnection sdj = new SqlConnection();
            SqlCommand sqlCmd1 = new SqlCommand();

            if (sdj.State != ConnectionState.Closed)
            {
                sdj.Close();
            }

            sqlCmd1.Dispose();
            sdj.Dispose();
            // Integrated Security is off, so the User ID and Password appended to this string for
            // MyCn are what authenticate it.
            Pub1.mvarstrConnection = "Integrated Security=false;Connection Timeout=20;Type System Version=Latest;Persist Security Info=true;Initial Catalog=" + TDBName.Trim() + ";server=" + TSN.Trim();

            string m_strfootConnection = "";
            // Builds the ODBC-style string that is later given to Pub1.MyCn2, using the "SQL
            // Server" driver.
            m_strfootConnection = "driver={SQL Server};server=" + TSN.Trim() + ";database=" + TDBName.Trim();
            Pub1.MyUserID = Pub1.objConnect.SetUserId;
            Pub1.MyPassWord = Pub1.objConnect.SetPass;
            string m_ReadOnlystrConnection = "";
            m_ReadOnlystrConnection = Pub1.mvarstrConnection + ";User ID=jmreports;Password=" + Pub1.SisRepPassword;


            m_strfootConnection = m_strfootConnection + ";UID=jmreports;PWD=YOUR_PASSWORD;";

            Pub1.mvarRepCon = Pub1.mvarRepCon + ";UID=jmreports;PWD=" + Pub1.SisRepPassword;
            Pub1.mvarODBCRepConnect = Pub1.mvarODBCRepConnect + ";UID=jmreports ;PWD=" + Pub1.SisRepPassword.Trim();
            int ss = 1;
            string currentpath = Path.GetDirectoryName(Assembly.GetEntryAssembly().Location);
            // Leaves ss at the last backslash of the executable's folder. For "C:\App\Bin" the
            // search moves from 1 to 2 and then to 6, then finds none after 7 and stops at 6.
            while (currentpath.IndexOf("\\", ss + 1) > 0)
            {
                ss = System.IO.Path.GetDirectoryName(Assembly.GetEntryAssembly().Location).ToString().IndexOf("\\", ss + 1);
            }
            // Appends the executable's own folder name to the report root. With an empty TRepPath
            // and "C:\App\Bin", this gives "C:\App\Bin\Reports\Bin". A configured "D:\Rep" gives
            // "D:\Rep\Bin".
            Pub1.mvarrepPath = TRepPath == "" ? Path.Combine(currentpath, "Reports") + currentpath.Substring(ss) : TRepPath + currentpath.Substring(ss);

            // Closes MyCn2 first so its timeout and connection string can be set again on each
            // call.
            if (Pub1.MyCn2.State != ConnectionState.Closed)
            {
                Pub1.MyCn2.Close();
            }
            Pub1.MyCn2.ConnectionTimeout = 500;
            Pub1.MyCn2.ConnectionString = m_strfootConnection;
            Pub1.MyCn2.Open();

            // MyCn was created at the start of this method, so it is always closed here and can
            // take the new string.
            Pub1.MyCn.ConnectionString = m_ReadOnlystrConnection;
            Pub1.MyCn.Open();
            return true;

        }

        /// <summary>
        /// Reads the whole ConnectionInfo table through the Jet 4.0 OLE DB provider and copies the
        /// ConValue of seven ConType keys into the ref arguments. A missing key only sets errmsg
        /// and does not stop the method. If one of the seven copied keys is absent, foundRows[0]
        /// throws. The method returns true whenever it finishes.
        /// </summary>
        public  bool SqlConDB(string DSKpath, ref string TDSNName, ref string TSN, ref string TDBName, ref string TRepPath, ref string TSyncSN,
                                       ref string TSyncDBName, ref string TSMSCenter, ref string errmsg)
        {
            // Connect to the jet OLEBD
            string DSK0 = DSKpath;
            string connectString0 = @"Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
                + DSK0 + ";User Id=admin;Password=;";
            OleDbConnection con = new OleDbConnection();
            con.ConnectionString = connectString0;
            string selectString = @"Select * From ConnectionInfo";
            OleDbCommand cmd = new OleDbCommand();
            cmd.CommandText = selectString;
            cmd.Connection = con;

            OleDbDataAdapter da = new OleDbDataAdapter();

            da.SelectCommand = cmd;

            OleDbCommandBuilder cmddda = new OleDbCommandBuilder();
            cmddda.DataAdapter = da;
            DataTable dt = new DataTable();

            da.Fill(dt);
            DataView dv = dt.DefaultView;

            // DataView.Find searches the sort column, so the view must be sorted by ConType before
            // any Find call.
            dv.Sort = "ConType";
            // The single '|' evaluates every Find, and any of these keys being absent sets errmsg.
            // Most of the keys checked here are never read by this method.
            if (dv.Find("ProxyAddress") < 0 | dv.Find("ProxyPort") < 0 | dv.Find("ProxyUser") < 0 | dv.Find("ProxyPass") < 0 |
                dv.Find("SysType") < 0 | dv.Find("ReportDirPath") < 0 | dv.Find("ODBC32DSN") < 0 | dv.Find("databasename") < 0
                 | dv.Find("servername") < 0 | dv.Find("remoteservername") < 0 | dv.Find("remotedatabasename") < 0 | dv.Find("SMCNT") < 0 |
                dv.Find("InternetSpeed") < 0 | dv.Find("FtpType") < 0 | dv.Find("FtpAddress") < 0 | dv.Find("NewDownloadOcuured") < 0 | dv.Find("ExtractFinished") < 0 |
                dv.Find("FileCopyied") < 0 | dv.Find("ApplicationFolder") < 0 | dv.Find("username") < 0 | dv.Find("canupdate") < 0)
            {
                errmsg = " config.mdb خطا در فرمت فيلدهاي    لطفا نسخه بروز اين ديتابيس جايگزين گردد.";
            }

            DataRow[] foundRows;
            foundRows = dt.Select("ConType = 'servername'");
            // Only the first row for each key is used when a key appears more than once.
            TSN = foundRows[0]["ConValue"].ToString();

            foundRows = dt.Select("ConType = 'databasename'");
            TDBName = foundRows[0]["ConValue"].ToString();
            foundRows = dt.Select("ConType = 'ODBC32DSN'");
            TDSNName = foundRows[0]["ConValue"].ToString();
            foundRows = dt.Select("ConType = 'ReportDirPath'");
            TRepPath = foundRows[0]["ConValue"].ToString();

            foundRows = dt.Select("ConType = 'remoteservername'");
            TSyncSN = foundRows[0]["ConValue"].ToString();

            foundRows = dt.Select("ConType = 'remotedatabasename'");
            TSyncDBName = foundRows[0]["ConValue"].ToString();

            foundRows = dt.Select("ConType = 'SMCNT'");
            TSMSCenter = foundRows[0]["ConValue"].ToString();

            da.Dispose();
            dt.Dispose();
            dv.Dispose();
            con.Close();
            con.Dispose();
            return true;
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // Disposes designer components only when called from Dispose(), not from the
            // finalizer.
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
            CmdFact = new Button();
            CmdRet = new Button();
            SuspendLayout();
            // 
            // CmdFact
            // 
            CmdFact.Location = new Point(361, 34);
            CmdFact.Name = "CmdFact";
            CmdFact.Size = new Size(244, 58);
            CmdFact.TabIndex = 0;
            CmdFact.Text = "فاکتورفروش";
            CmdFact.UseVisualStyleBackColor = true;
            CmdFact.Click += CmdFact_Click;
            // 
            // CmdRet
            // 
            CmdRet.Location = new Point(361, 125);
            CmdRet.Name = "CmdRet";
            CmdRet.Size = new Size(244, 58);
            CmdRet.TabIndex = 1;
            CmdRet.Text = "فاکتور مرجوعی";
            CmdRet.UseVisualStyleBackColor = true;
            // 
            // frmtestRep
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(800, 450);
            Controls.Add(CmdRet);
            Controls.Add(CmdFact);
            Name = "frmtestRep";
            Text = "frmtestRep";
            ResumeLayout(false);
        }

        #endregion
    }
}
