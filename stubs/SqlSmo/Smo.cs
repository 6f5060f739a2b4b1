// Stands in for SQL Server Management Objects (Microsoft.SqlServer.Management.Smo / .Common) as 014_Config uses them:
// each object reads from or sends to the server the T-SQL it stands for, through the program's own connection.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;

namespace Microsoft.SqlServer.Management.Common
{
    public class ServerConnection
    {
        readonly SqlConnection SqlConnectionObject;
        public ServerConnection(SqlConnection sqlConnection) { SqlConnectionObject = sqlConnection; }

        internal DataTable ExecuteWithResults(string sql)
        {
            var t = new DataTable();
            using (var cmd = new SqlCommand(sql, Open())) using (var r = cmd.ExecuteReader()) t.Load(r);
            return t;
        }

        internal int ExecuteNonQuery(string sql)
        {
            using (var cmd = new SqlCommand(sql, Open())) return cmd.ExecuteNonQuery();
        }

        SqlConnection Open()
        {
            if (SqlConnectionObject.State != ConnectionState.Open) SqlConnectionObject.Open();
            return SqlConnectionObject;
        }
    }
}

namespace Microsoft.SqlServer.Management.Smo
{
    using Microsoft.SqlServer.Management.Common;

    static class Q
    {
        public static string Name(string s) => "[" + s.Replace("]", "]]") + "]";
        public static string Lit(object v) => v is string || v is char ? "N'" + v.ToString().Replace("'", "''") + "'" : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
    }

    public class Server
    {
        public ServerConnection ConnectionContext { get; }
        public Server(ServerConnection serverConnection) { ConnectionContext = serverConnection; Databases = new DatabaseCollection(this); }
        public DatabaseCollection Databases { get; }
    }

    public class DatabaseCollection
    {
        readonly Server server;
        internal DatabaseCollection(Server s) { server = s; }
        /// <summary>
        /// A Database is built for any name without asking the server, so a name with no database
        /// gives an object whose later calls fail on the server, whereas SMO's indexer gives null.
        /// </summary>
        public Database this[string name] => new Database(server, name);
    }

    public class Database
    {
        public Server Parent { get; }
        public string Name { get; }
        public Database(Server server, string name) { Parent = server; Name = name; }

        internal int Execute(string sql) => Parent.ConnectionContext.ExecuteNonQuery("USE " + Q.Name(Name) + "; " + sql);

        // The filegroups of the database with their data files, read from the catalog.
        public IList<FileGroup> FileGroups
        {
            // Unlike SMO's FileGroupCollection, each get runs the query again and returns a new
            // list, so an item added to it is not kept and creates nothing; FileGroup.Create sends
            // its change at once.
            get
            {
                var list = new List<FileGroup>();
                var t = Parent.ConnectionContext.ExecuteWithResults("SELECT fg.name AS FgName, df.name AS FileName FROM " + Q.Name(Name) +
                    ".sys.filegroups fg LEFT JOIN " + Q.Name(Name) + ".sys.database_files df ON df.data_space_id = fg.data_space_id ORDER BY fg.name");
                FileGroup cur = null;
                foreach (DataRow r in t.Rows)
                {
                    string fg = r["FgName"].ToString();
                    if (cur == null || cur.Name != fg) list.Add(cur = new FileGroup(this, fg));
                    if (r["FileName"] != DBNull.Value) cur.Files.Add(new DataFile(cur, r["FileName"].ToString()));
                }
                return list;
            }
        }
    }

    public class FileGroup
    {
        public Database Parent { get; }
        public string Name { get; }
        public List<DataFile> Files { get; } = new List<DataFile>();
        public FileGroup(Database database, string name) { Parent = database; Name = name; }
        public void Create() => Parent.Execute("ALTER DATABASE " + Q.Name(Parent.Name) + " ADD FILEGROUP " + Q.Name(Name));
    }

    public class DataFile
    {
        public FileGroup Parent { get; }
        public string Name { get; }
        public DataFile(FileGroup fileGroup, string name) { Parent = fileGroup; Name = name; }
    }

    public class DataType
    {
        readonly string sql;
        DataType(string s) { sql = s; }
        public static DataType Char(int maxLength) => new DataType("char(" + maxLength + ")");
        public override string ToString() => sql;
    }

    public class PartitionFunctionParameter
    {
        public PartitionFunction Parent { get; }
        public DataType DataType { get; }
        public PartitionFunctionParameter(PartitionFunction partitionFunction, DataType dataType) { Parent = partitionFunction; DataType = dataType; }
    }

    public class PartitionFunction
    {
        public Database Parent { get; }
        public string Name { get; }
        public List<PartitionFunctionParameter> PartitionFunctionParameters { get; } = new List<PartitionFunctionParameter>();
        public object[] RangeValues { get; set; } = new object[0];
        public PartitionFunction(Database database, string name) { Parent = database; Name = name; }

        public void Create()
        {
            var vals = new List<string>();
            foreach (var v in RangeValues) vals.Add(Q.Lit(v));
            // There is no RangeType property here: the function is always written as RANGE LEFT,
            // and only the first parameter's type is used.
            Parent.Execute("CREATE PARTITION FUNCTION " + Q.Name(Name) + "(" + PartitionFunctionParameters[0].DataType + ") AS RANGE LEFT FOR VALUES (" + string.Join(", ", vals) + ")");
        }
    }

    public class PartitionScheme
    {
        public Database Parent { get; }
        public string Name { get; }
        public string PartitionFunction { get; set; }
        public List<string> FileGroups { get; } = new List<string>();
        public PartitionScheme(Database database, string name) { Parent = database; Name = name; }

        public void Create() => Parent.Execute("CREATE PARTITION SCHEME " + Q.Name(Name) + " AS PARTITION " + Q.Name(PartitionFunction) +
            " TO (" + string.Join(", ", FileGroups.ConvertAll(Q.Name)) + ")");
    }
}
