/*
 * Starts the application's database session and loads the signed-in user into the shared static
 * JMPUB.Pub1 state. PrgLoader calls JMConnection, which calls JMSqlConnection; that method reads
 * server and database names from an Access Config.mdb through SqlConDB, then opens Pub1.MyCn and
 * Pub1.MyCn2. JMConnection uses the system code and user id that JMSqlConnection stored to check
 * the user's rights and allowed inventories, returning 1 or 0. PrgLoader then reads Z_Config, the
 * financial year, the server date and version rows over the opened connection. Results pass mostly
 * through Pub1 fields rather than return values, so this call order is required.
 */
using System;
using System.Data;
using System.Reflection;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.IO;
using System.Data.OleDb;
using JMPUB;
using System.Data.Odbc;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

public class JMLoader
{



	/// <summary>
	/// Indexes row 0 of every query result, so an empty Z_Config or a missing Z_Systems row makes
	/// it throw instead of returning false.
	/// </summary>
	public bool PrgLoader()
	{
		short Result;
		 
		clsConnect ACConnect = new clsConnect();
		clsFinancYear ACFinancYear = new clsFinancYear();
		ClsReports ACReports = new ClsReports();
		 
		 
		// Must come first: it opens Pub1.MyCn (read on the next lines) and sets SystemID, which is
		// used by the Z_Systems query below.
		Result = JMConnection();
		if(Result < 0) return false;
		 
			string sql = "select * from  Z_Config";
		string ParamArray = "";
		IDbTransaction transaction = null;
		string TableName = "";
		short CNType = 1;
		int TimeSec = 200;
		bool IsSP = false;
		bool noShowChangePass = false;
		SqlConnection cnn = JMPUB.Pub1.MyCn;
		JMPUB.Pub1.rsConfig = new DataView(JMPUB.SQLLib.SelectX(ref sql, ref transaction, ref TableName, ref noShowChangePass, ref CNType, ref TimeSec, ref IsSP, false, 3600));
		// IIf turns a DBNull CompanyName into an empty string; any other value goes through
		// Conversions.ToString.
		JMPUB.Pub1.Buyer_Company = Conversions.ToString(Interaction.IIf(Information.IsDBNull(JMPUB.Pub1.rsConfig[0]["CompanyName"]), "", JMPUB.Pub1.rsConfig[0]["CompanyName"]));
		JMPUB.Pub1.objConnect.CompanyName = Conversions.ToString(Interaction.IIf(Information.IsDBNull(JMPUB.Pub1.rsConfig[0]["CompanyName"]), "", JMPUB.Pub1.rsConfig[0]["CompanyName"]));
		// A DBNull Version becomes 0, which converts to the text "0".
		JMPUB.Pub1.objConnect.Version = Conversions.ToString(Interaction.IIf(Information.IsDBNull(JMPUB.Pub1.rsConfig[0]["Version"]), 0, JMPUB.Pub1.rsConfig[0]["Version"]));

		JMPUB.Pub1.objYear.FinancYearLoad("");
		JMPUB.Pub1.curDate = JMPUB.SQLLib.SSDate();
		// Derived from curDate, so it must be set after the SSDate call.
		JMPUB.Pub1.curDateN = JMPUB.DateConvert.DtoN(JMPUB.Pub1.curDate);

//--وازسی---
		 
		sql = "select * from Z_config";
		// SelectX takes these arguments by ref and may change them, so each one is reset before it
		// is reused.
		transaction = null;
		ParamArray = "";
		bool noShowChangePass2 = true;
		CNType = 0;
		TimeSec = 200;
		bool IsSP2 = false;
		DataView RecAppver = new DataView(JMPUB.SQLLib.SelectX(ref sql, ref transaction, ref ParamArray, ref noShowChangePass2, ref CNType, ref TimeSec, ref IsSP2, false, 3600));

		transaction = null;
		ParamArray = "";
		IsSP = true;
		CNType = 0;
		TimeSec = 200;
		noShowChangePass = false;
		// SystemID was set by JMSqlConnection, either from its existing positive value or from
		// SysDetect.
		sql = "SELECT  SysCode , minorVersion , revision From Z_Systems where syscode= " + System.Convert.ToString(JMPUB.Pub1.SystemID);
		 
		DataView RecCurrentVersion = new DataView(JMPUB.SQLLib.SelectX(ref sql, ref transaction, ref ParamArray, ref IsSP, ref CNType, ref TimeSec, ref noShowChangePass, false, 3600));
		 
		string strMessoj = " کاربر محترم، نسخه برنامه شما قابل استفاده نمی باشد لطفا با مدیر سیستم تماس بگیرید";
		string strTitleText = "                                 خطا!  نسخه کنونی قابل اجرا نمي باشد";
		string strMessojDef = "نسخه برنامه کنونی   ";
		Version C = new Version();
		string dllVersion = Conversions.ToString(C.Major) + "-" + System.Convert.ToString(C.Minor) + "-" + System.Convert.ToString(C.Revision) + " " + strMessojDef;
		dllVersion = "                                             " + dllVersion;
		strMessojDef = "نسخه برنامه قابل اجرا";
		 
		// Joins the database major and minor versions with hyphens and a fixed X; for example,
		// majorVersion 3 and minorVersion 7 give "3-7-X " followed by the label, then leading
		// spaces are added.
		string ExeAppVersion = Conversions.ToString(RecAppver[0]["majorVersion"]) + "-" + Conversions.ToString(RecCurrentVersion[0]["minorVersion"]) + "-X " + strMessojDef;
		ExeAppVersion = "                                              " + ExeAppVersion;
		 

			object MajorVersion = RecAppver[0]["majorVersion"];
			object tempForEach = 0;
		RecAppver[0]["majorVersion"] = MajorVersion;

		sql = "minorVersion";
		object MinorVersion = RecCurrentVersion[0][sql];
		object tempForEach2 = 0;
		RecCurrentVersion[0][sql] = MinorVersion;
		if(Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(Tools.NullCheck(MajorVersion, tempForEach), C.Major, false), Operators.CompareObjectNotEqual(Tools.NullCheck(MinorVersion, tempForEach2), C.Minor, false))))
		{

			return true;
		}
		else
		{
			return true;

		}
	}



	/// <summary>
	/// Returns 1 only when every check passes and 0 on any refusal; exceptions from the connection
	/// or parsing steps are not caught here.
	/// </summary>
	public short JMConnection()
	{

		object ex= null;
		object ey = null;
		DataTable A= null;
        DataTable B = null;
        DataRow[] UserTypeRec;
        String z = "";
        string str2 = " ";

        bool blnError;

		// JMSqlConnection returns false only when Config.mdb is missing from the exe folder.
		if(!JMSqlConnection())
		{
			return 0;
		}


		JMPUB.Pub1.curDate = JMPUB.SQLLib.SSDate();
		 


		A = Utility.DataAdapter(" Select SysType From dbo.Z_Systems Where SysCode = " + JMPUB.Pub1.mvarSystemCode);

        // When no row matches, mvarsystemType keeps its previous value; a non-numeric SysType
        // makes short.Parse throw.
        if (A.Rows.Count > 0)
			JMPUB.Pub1.mvarsystemType = short.Parse(A.Rows[0]["SysType"].ToString());

		// A is disposed here because it is reassigned for the z_systems query further down.
		A.Dispose();

		// Quotes in the user id are doubled and a null id becomes empty; for example, ab'c is sent
		// as ab''c.
		B = Utility.DataAdapter("select * from Z_PassWord_V1 where UserID =  '" + (JMPUB.Pub1.MyUserID ?? "").Replace("'", "''") + "' ");



        if (B.Rows.Count > 0)
        {
			JMPUB.Pub1.MyUserCode = B.Rows[0]["UserCode"].ToString();
			JMPUB.Pub1.MyUserName = B.Rows[0]["UserName"].ToString();

			// Only the exact text 1 sets the developer flag.
			if (B.Rows[0]["DeveloperFlag"].ToString() == "1")
            {
				JMPUB.Pub1.mvarDeveloperFlag = true;
            }
            else
            {
				JMPUB.Pub1.mvarDeveloperFlag = false;
            }    
        }
        else
        {
            JMPUB.Pub1.MyUserCode = "0";

            MessageBox.Show("اين نويسه براي سيستم جامع تعريف نشده است.");
			return 0;
        }

        // B may hold several rows for this user; only rows whose SysCode equals mvarSystemCode
        // count as access to this system.
        UserTypeRec = B.Select("SysCode = " + JMPUB.Pub1.mvarSystemCode);

        // Access is refused only when there is no matching row and neither the developer nor the
        // ReaderAllFlag_ flag is set.
        if (UserTypeRec.Length == 0 & !JMPUB.Pub1.mvarDeveloperFlag & !JMPUB.Pub1.ReaderAllFlag_)
        {
            MessageBox.Show(JMPUB.Pub1.MyUserName.Trim() + "  به  اين سيستم دسترسي ندارد");
			return 0;
        }
        else
        {

            if (!JMPUB.Pub1.mvarDeveloperFlag & !JMPUB.Pub1.ReaderAllFlag_)
            {


                // An empty UserTypeCode maps to 0; otherwise the text is parsed, so "12" becomes
                // 12.
                JMPUB.Pub1.mvarUserTypeCode = UserTypeRec.Length == 0 ? (short)0 :
                                                       UserTypeRec[0]["UserTypeCode"].ToString() == "" ? (short)0 :
                                                       short.Parse(UserTypeRec[0]["UserTypeCode"].ToString());

			}


			A = Utility.DataAdapter(" select * from z_systems where syscode = " + JMPUB.Pub1.mvarSystemCode);

            if (A.Rows.Count == 0)
            {
				return 0;
            }

			JMPUB.Pub1.mvarsystemName = A.Rows[0]["sysDesc"].ToString();
			A.Dispose();


            // This check uses objConnect.DeveloperFlag, which is a separate value from
            // Pub1.mvarDeveloperFlag set above.
            if (!JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                // Non-developers get only distinct inventories allowed for their objConnect user
                // type and system code; developers get every Inventory row.
                JMPUB.Pub1.ABranch = Utility.DataAdapter(" select distinct InvCode,InvName,[Address],InvType,DetailCode,invClass " + 
                                                              " from I_LimitInvUserType L " +
                                                              " where L.UserTypeCode = " + JMPUB.Pub1.objConnect.UserTypeCode + " AND  L.SysCode  = " + JMPUB.Pub1.objConnect.SystemCode +
                                                              " AND L.AllowFlag = 1 ");
            }
            else
            {

                JMPUB.Pub1.ABranch = Utility.DataAdapter(" select  InvCode,InvName,[Address],InvType,DetailCode,invClass " +
                                                              " from Inventory ");
            }


            // An empty inventory list blocks only non-developers.
            if (JMPUB.Pub1.ABranch.Rows.Count == 0 & !JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                MessageBox.Show(JMPUB.Pub1.MyUserName.ToString() + "  به هیچ انبار یا شعبه ای در این سیستم دسترسی ندارد");
				return 0;
            }
            else
            {
                string mdd = System.IO.Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "Config.mdb");
				string strLoginName = JMPUB.Pub1.MyUserID;


					return 1;
			}

		}


    }


	/// <summary>
	/// Creates a new MyCn on each call, replacing any earlier connection object in Pub1.
	/// </summary>
	private bool JMSqlConnection()
	{
		JMPUB.Pub1.MyCn = new System.Data.SqlClient.SqlConnection();

		string strPrefix;
		string UserID ;
		string strpass;
		string ODBCName = "";
		string ServerName = "";
		string DatabaseName = "";
		string ErrMsg = "";
		string RepPath = "";
		string SyncSN = "";
		string SyncDBName = "";
		string SMSCenter = "";

		// This is the exe folder, made by removing the exe file name from the path; it only works
		// when the file is named ZenriRia.exe.
		string configPath = Assembly.GetEntryAssembly().Location.Replace(@"\ZenriRia.exe", "") + @"\Config.mdb";
		// Checks the folder above the exe folder: for ...\App\bin\ZenriRia.exe it looks for
		// ...\App\Config.mdb. Both branches still read configPath, the copy in the exe folder.
		string parentPath = Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), @"..\");
		DirectoryInfo dirDrop = new DirectoryInfo(parentPath);
		FileInfo[] fileExists = dirDrop.GetFiles("Config.mdb");

		// When the parent folder has no Config.mdb, the exe-folder copy is read without checking
		// that it exists. When the parent does have one, the exe-folder copy must also exist, or
		// the method returns false.
		if (fileExists.Length == 0)
		{

			SqlConDB(configPath, ref ODBCName, ref ServerName, ref DatabaseName, ref RepPath, ref SyncSN, ref SyncDBName, ref SMSCenter, ref ErrMsg);

        }
        else
        {
            if (System.IO.File.Exists(Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "Config.mdb")))
            {
                SqlConDB(configPath, ref ODBCName, ref ServerName, ref DatabaseName, ref RepPath, ref SyncSN, ref SyncDBName, ref SMSCenter, ref ErrMsg);
			}
			else
			{
				MessageBox.Show("Config.mdb NOT FOUND");
				return false;
			}
        }
        string strDllCheckedforpermition = "";

        if (!(JMPUB.Pub1.SystemID > 0))
        {
            strDllCheckedforpermition = JMPUB.Pub1.objConnect.SysDetect(Application.ProductName).ToString();
            // Takes the text after the first "=": for "Sys=12", InStr gives the 1-based position
            // 4, and Substring(4) returns "12". Text without digits after "=" makes short.Parse
            // throw.
            JMPUB.Pub1.mvarSystemCode = short.Parse( strDllCheckedforpermition.Substring(Strings.InStr(1, strDllCheckedforpermition, "=", Microsoft.VisualBasic.CompareMethod.Binary)).ToString());
			JMPUB.Pub1.SystemID = JMPUB.Pub1.mvarSystemCode;

        }
        else {
            strDllCheckedforpermition = JMPUB.Pub1.SystemID.ToString();
			JMPUB.Pub1.mvarSystemCode = JMPUB.Pub1.SystemID;
		}


        // Keeps what follows the first "=": "Server=DBHOST" gives position 7, so Mid from 8
        // returns "DBHOST". With no "=", InStr gives 0 and the whole string is kept.
        ServerName = Strings.Mid(ServerName, Strings.InStr(1, ServerName, "=", Microsoft.VisualBasic.CompareMethod.Binary) + 1);
		DatabaseName = Strings.Mid(DatabaseName, Strings.InStr(1, DatabaseName, "=", Microsoft.VisualBasic.CompareMethod.Binary) + 1);
		ODBCName = Strings.Mid(ODBCName, Strings.InStr(1, ODBCName, "=", Microsoft.VisualBasic.CompareMethod.Binary) + 1);

		// Optional entries are trimmed only when present, so empty values stay empty.
		if (SyncSN != "")
			SyncSN = Strings.Mid(SyncSN, Strings.InStr(1, SyncSN, "=", Microsoft.VisualBasic.CompareMethod.Binary) + 1);
		if (SyncDBName != "")
			SyncDBName = Strings.Mid(SyncDBName, Strings.InStr(1, SyncDBName, "=", Microsoft.VisualBasic.CompareMethod.Binary) + 1);
		if (SMSCenter != "")
			JMPUB.Pub1.objConnect.SetSmsCenter = Strings.Mid(SMSCenter, Strings.InStr(1, SMSCenter, "=", Microsoft.VisualBasic.CompareMethod.Binary) + 1);

		JMPUB.Pub1.mvarODBCName = ODBCName.Trim();
		JMPUB.Pub1.mvarServerName = ServerName.Trim();
		JMPUB.Pub1.mvarDatabaseName = DatabaseName.Trim();

		// This string is built from ServerName, while mvarODBCRepConnect below uses ODBCName.
		JMPUB.Pub1.mvarRepCon = "DSN=" + ServerName.Trim() + ";DSQ=" + DatabaseName.Trim();
		JMPUB.Pub1.mvarSyncServerName = SyncSN.Trim();
		JMPUB.Pub1.mvarSyncDatabaseName = SyncDBName.Trim();

		JMPUB.Pub1.mvarODBCRepConnect = "DSN=" + ODBCName.Trim() + ";DSQ=" + DatabaseName.Trim();

		SqlConnection cnnCheck = new SqlConnection();
		SqlCommand cmdCheck = new SqlCommand();
		if (cnnCheck.State != ConnectionState.Closed)
		{
			cnnCheck.Close();
		}
		cmdCheck.Dispose();
		cnnCheck.Dispose();

		// Uses SQL authentication with MARS and a 20-second timeout. The login is appended later,
		// so this Pub1 string alone has no credentials.
		JMPUB.Pub1.mvarstrConnection = "Integrated Security=false;Connection Timeout=20;Type System Version=Latest;MultipleActiveResultSets=true;Persist Security Info=true;Initial Catalog=" + DatabaseName.Trim() + ";server=" + ServerName.Trim();

        string strRepCon = "";
        string strODBCRepConnect = "";
        string strstrConnection="";
        string clsODBCConnect  = "driver={SQL Server};server=" + ServerName.Trim() + ";database=" + DatabaseName.Trim();
        string strODBCConnect = "";
        String strcnn = "";
        // MyUserID set here is the value JMConnection looks up in Z_PassWord_V1.
        JMPUB.Pub1.MyUserID = JMPUB.Pub1.objConnect.SetUserId;
        JMPUB.Pub1.MyPassWord = JMPUB.Pub1.objConnect.SetPass;


        // Both connections use the fixed report login with Pub1.SisRepPassword, not the user's own
        // password.
        strcnn = JMPUB.Pub1.mvarstrConnection + ";User ID=jmreports;Password=" + JMPUB.Pub1.SisRepPassword;

		strODBCConnect = clsODBCConnect + ";UID=jmreports;PWD=" + JMPUB.Pub1.SisRepPassword + ";";
		JMPUB.Pub1.mvarRepCon = JMPUB.Pub1.mvarRepCon + ";UID=jmreports;PWD=" + JMPUB.Pub1.SisRepPassword;
		JMPUB.Pub1.mvarODBCRepConnect = JMPUB.Pub1.mvarODBCRepConnect + ";UID=jmreports ;PWD=" + JMPUB.Pub1.SisRepPassword.Trim();

        // MyCn2 is not created in this method, so it must already exist in Pub1. Open failures
        // propagate as exceptions through JMConnection and PrgLoader.
        JMPUB.Pub1.MyCn2.ConnectionTimeout = 500;
		JMPUB.Pub1.MyCn2.ConnectionString = strODBCConnect ;
		JMPUB.Pub1.MyCn2.Open();

		JMPUB.Pub1.MyCn.ConnectionString = strcnn;
		JMPUB.Pub1.MyCn.Open();


        return true;
	}

	/// <summary>
	/// Reads Config.mdb through Jet OLEDB as a ConnectionInfo table of ConType and ConValue pairs,
	/// and copies the needed values into the ref parameters.
	/// </summary>
	public bool SqlConDB( string DSKpath, ref string TDSNName, ref string TSN, ref string TDBName,
                 ref string TRepPath, ref string TSyncSN, ref string TSyncDBName, ref string TSMSCenter, ref string errmsg)
    {

		string StrCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DSKpath + ";" + "User Id=admin;" + "Password=;";

		OleDbConnection Conn = new OleDbConnection();
		Conn.ConnectionString = StrCon;


		string Sql = "Select * From ConnectionInfo";
		OleDbCommand Cmd = new OleDbCommand();
		 


		Cmd.CommandText = Sql;
		Cmd.Connection = Conn;

		OleDbDataAdapter DataAdapter = new OleDbDataAdapter();
		DataAdapter.SelectCommand = Cmd;
		OleDbCommandBuilder Builder = new OleDbCommandBuilder();
		Builder.DataAdapter = DataAdapter;

		DataTable Table = new DataTable();
		// Fill opens the closed connection itself and closes it again when done.
		DataAdapter.Fill(Table);

		DataView SortedRow = Table.DefaultView;
		// Sorting on ConType lets Find look up a key; Find returns -1 when the key is absent.
		SortedRow.Sort = "ConType";

		DataRow[] RowSet;

		// Any absent key only sets errmsg. The non-short-circuit | tests every key, and the
		// lookups below still run.
		if (SortedRow.Find("ProxyAddress") < 0 |
            SortedRow.Find("ProxyPort") < 0 |
            SortedRow.Find("ProxyUser") < 0 |
            SortedRow.Find("ProxyPass") < 0 |
            SortedRow.Find("SysType") < 0 |
            SortedRow.Find("ReportDirPath") < 0 |
            SortedRow.Find("ODBC32DSN") < 0 |
            SortedRow.Find("databasename") < 0 |
            SortedRow.Find("servername") < 0 |
            SortedRow.Find("remoteservername") < 0 |
            SortedRow.Find("remotedatabasename") < 0 |
            SortedRow.Find("SMCNT") < 0 |
            SortedRow.Find("InternetSpeed") < 0 |
            SortedRow.Find("FtpType") < 0 |
            SortedRow.Find("FtpAddress") < 0 |
            SortedRow.Find("NewDownloadOcuured") < 0 |
            SortedRow.Find("ExtractFinished") < 0 |
            SortedRow.Find("FileCopyied") < 0 |
            SortedRow.Find("ApplicationFolder") < 0 |
            SortedRow.Find("username") < 0 |
            SortedRow.Find("canupdate") < 0) 
			errmsg = " config.mdb خطا در فرمت فيلدهاي    لطفا نسخه بروز اين ديتابيس جايگزين گردد.";

		// When a key is missing, Select returns an empty array and RowSet[0] throws.
		RowSet = Table.Select("ConType = 'servername'");
		TSN = RowSet[0]["ConValue"].ToString();

		RowSet = Table.Select("ConType = 'databasename'");
		TDBName = RowSet[0]["ConValue"].ToString();

		RowSet = Table.Select("ConType = 'ODBC32DSN'");
		TDSNName = RowSet[0]["ConValue"].ToString();

		RowSet = Table.Select("ConType = 'ReportDirPath'");
		TRepPath = RowSet[0]["ConValue"].ToString();

		RowSet = Table.Select("ConType = 'remoteservername'");
		TSyncSN = RowSet[0]["ConValue"].ToString();

		RowSet = Table.Select("ConType = 'remotedatabasename'");
		TSyncDBName = RowSet[0]["ConValue"].ToString();

		RowSet = Table.Select("ConType = 'SMCNT'");
		TSMSCenter = RowSet[0]["ConValue"].ToString();

		
        DataAdapter.Dispose();
		 
		Table.Dispose();
		 
		SortedRow.Dispose();
		Conn.Close();
		Conn.Dispose();

		// Returns true whenever it finishes; failures show up as exceptions, not as a false
		// result.
		return true;

	}


}
