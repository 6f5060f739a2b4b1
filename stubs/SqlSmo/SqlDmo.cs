// Stand-in for SQL-DMO (SQLDMO.Application, SQLServer, Database, NameList) as 012_Mali frmTransfereAcc calls it:
// servers come from the SQL Server Browser answer on UDP 1434, the rest is T-SQL sent to the server through SqlClient.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace SQLDMO
{
    // A 1-based list of names, as the COM collection was.
    public class NameList : IEnumerable
    {
        readonly List<string> names;
        internal NameList(List<string> n) { names = n; }
        public int Count => names.Count;
        public string Item(int i) => names[i - 1];
        public IEnumerator GetEnumerator() => names.GetEnumerator();
    }

    public class Application
    {
        // Asks every SQL Server Browser on the network (one broadcast, one second of answers) for its instances.
        public NameList ListAvailableSQLServers()
        {
            var res = new List<string>();
            using (var udp = new UdpClient())
            {
                udp.EnableBroadcast = true;
                udp.Client.ReceiveTimeout = 1000;
                udp.Send(new byte[] { 2 }, 1, new IPEndPoint(IPAddress.Broadcast, 1434));
                try
                {
                    while (true)
                    {
                        var from = new IPEndPoint(IPAddress.Any, 0);
                        var b = udp.Receive(ref from);
                        if (b.Length < 3 || b[0] != 5) continue;
                        foreach (var inst in Encoding.ASCII.GetString(b, 3, b.Length - 3).Split(new[] { ";;" }, StringSplitOptions.RemoveEmptyEntries))
                        {
                            var f = inst.Split(';');
                            string server = null, name = null, tcp = null;
                            for (int i = 0; i + 1 < f.Length; i += 2)
                            {
                                if (f[i] == "ServerName") server = f[i + 1];
                                if (f[i] == "InstanceName") name = f[i + 1];
                                if (f[i] == "tcp") tcp = f[i + 1];
                            }
                            if (server == null) continue;
                            // A default instance on another port than 1433 is reached by that port.
                            var s = name == null || name == "MSSQLSERVER" ? (tcp == null || tcp == "1433" ? server : server + "," + tcp) : server + "\\" + name;
                            if (!res.Contains(s)) res.Add(s);
                        }
                    }
                }
                catch (SocketException) { }
            }
            return new NameList(res);
        }
    }

    public class SQLServer
    {
        internal string connStr;
        public int LoginTimeout { get; set; } = -1;

        /// <summary>
        /// Unlike SQL-DMO, which holds its connection open until DisConnect, this stub only opens
        /// and closes one connection to check the login and then keeps the connection string, so
        /// each later query opens its own connection to master.
        /// </summary>
        public void Connect(string server, string login, string password)
        {
            var b = new SqlConnectionStringBuilder { DataSource = server, UserID = login, Password = password, InitialCatalog = "master" };
            if (LoginTimeout > 0) b.ConnectTimeout = LoginTimeout;
            connStr = b.ConnectionString;
            using (var cn = new SqlConnection(connStr)) cn.Open();
        }

        internal object Scalar(string sql, params (string, object)[] args)
        {
            using (var cn = new SqlConnection(connStr))
            using (var cmd = new SqlCommand(sql, cn))
            {
                foreach (var a in args) cmd.Parameters.AddWithValue(a.Item1, a.Item2);
                cn.Open();
                return cmd.ExecuteScalar();
            }
        }

        bool Role(string role) => Convert.ToInt32(Scalar("SELECT IS_SRVROLEMEMBER(@r)", ("@r", role)) ?? 0) == 1;
        public bool Issysadmin => Role("sysadmin");
        public bool Issecurityadmin => Role("securityadmin");

        public IEnumerable<Database> Databases
        {
            // A new list is read from sys.databases on each get, and it has no 1-based Item as the
            // SQL-DMO collection has.
            get
            {
                var list = new List<Database>();
                using (var cn = new SqlConnection(connStr))
                using (var cmd = new SqlCommand("SELECT name, database_id FROM sys.databases ORDER BY name", cn))
                {
                    cn.Open();
                    using (var r = cmd.ExecuteReader())
                        while (r.Read())
                        {
                            var n = r.GetString(0);
                            list.Add(new Database(this, n, Array.IndexOf(new[] { "master", "model", "msdb", "tempdb" }, n.ToLowerInvariant()) >= 0));
                        }
                }
                return list;
            }
        }
    }

    public class Database
    {
        readonly SQLServer server;
        internal Database(SQLServer s, string name, bool system) { server = s; Name = name; SystemObject = system; }
        public string Name { get; }
        public bool SystemObject { get; }
        // True when the login has a user in this database.
        public bool IsUser(string login) => Convert.ToInt32(server.Scalar("SELECT COUNT(*) FROM [" + Name.Replace("]", "]]") + "].dbo.sysusers WHERE name = @n", ("@n", login))) > 0;
    }
}
