// Stands in for SQL Server: settings, the TCP listener, and the value conversions T-SQL makes.
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace SqlServer;

static class Program
{
    public static string DataDir = "", SchemaDir = "";
    public static bool Log;

    static void Main(string[] args)
    {
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
        string Arg(string name, string env, string def)
        {
            int i = Array.IndexOf(args, name);
            if (i >= 0 && i + 1 < args.Length) return args[i + 1];
            return Environment.GetEnvironmentVariable(env) is { Length: > 0 } v ? v : def;
        }
        string root = RepoRoot();
        int port = int.Parse(Arg("--port", "SQLSTANDIN_PORT", "1433"));
        DataDir = Path.GetFullPath(Arg("--data", "SQLSTANDIN_DATA", Path.Combine(root, "run", "data")));
        SchemaDir = Path.GetFullPath(Arg("--schema", "SQLSTANDIN_SCHEMA", Path.Combine(root, "Database")));
        Log = Environment.GetEnvironmentVariable("SQLSTANDIN_LOG") == "1" || args.Contains("--log");
        Directory.CreateDirectory(DataDir);
        // Only requests of types 2 and 3 get the reply. Others, such as a query for one named
        // instance, go unanswered, unlike the SQL Server Browser.
        var l = new TcpListener(IPAddress.Loopback, port);
        l.Start();
        new Thread(() => Browser(port)) { IsBackground = true }.Start();
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, data {DataDir}, schema {SchemaDir}");
        while (true)
        {
            var c = l.AcceptTcpClient();
            c.NoDelay = true;
            new Thread(() => new TdsSession(c).Run()) { IsBackground = true }.Start();
        }
    }

    // The SQL Server Browser's answer on UDP 1434 (shared with other instances on this machine), so that a client listing the
    // servers of the network (SQL-DMO ListAvailableSQLServers) finds this one with its TCP port, under the address it listens on.
    static void Browser(int port)
    {
        try
        {
            using var u = new UdpClient();
            u.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
            u.Client.Bind(new IPEndPoint(IPAddress.Any, 1434));
            // The reply names the server by its loopback address and gives a fixed instance name
            // and version, where the SQL Server Browser reports the machine name and each
            // installed instance.
            var text = Encoding.ASCII.GetBytes($"ServerName;127.0.0.1;InstanceName;MSSQLSERVER;IsClustered;No;Version;10.50.1600.1;tcp;{port};;");
            var reply = new byte[] { 5, (byte)text.Length, (byte)(text.Length >> 8) }.Concat(text).ToArray();
            while (true)
            {
                var from = new IPEndPoint(IPAddress.Any, 0);
                var b = u.Receive(ref from);
                if (b.Length > 0 && (b[0] == 2 || b[0] == 3)) u.Send(reply, reply.Length, from);
            }
        }
        catch (SocketException) { }
    }

    static string RepoRoot()
    {
        var d = new DirectoryInfo(AppContext.BaseDirectory);
        while (d != null && !File.Exists(Path.Combine(d.FullName, "TotalSystem.sln"))) d = d.Parent;
        return d?.FullName ?? Directory.GetCurrentDirectory();
    }

    public static void Trace(string s) { if (Log) Console.Error.WriteLine(s); }
}

// Values as SQLite holds them (null, long, double, string, byte[]) and T-SQL's conversions between them.
static class Conv
{
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    public static string DateStr(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);

    public static Encoding CollationEncoding(byte[] coll)
    {
        int lcid = coll[0] | (coll[1] << 8) | ((coll[2] & 0x0F) << 16);
        try { return Encoding.GetEncoding(new CultureInfo(lcid).TextInfo.ANSICodePage); }
        catch { return Encoding.GetEncoding(1252); }
    }

    public static bool IsNum(object v) => v is long || v is double || v is int || v is decimal || v is bool;

    public static bool TryNum(object v, out double d)
    {
        d = 0;
        switch (v)
        {
            case long l: d = l; return true;
            case int i: d = i; return true;
            case double x: d = x; return true;
            case decimal m: d = (double)m; return true;
            case bool b: d = b ? 1 : 0; return true;
            case string s:
                s = s.Trim();
                if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) { d = 1; return true; }
                if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) { d = 0; return true; }
                return double.TryParse(s, NumberStyles.Float, Inv, out d);
        }
        return false;
    }

    public static long ToLong(object v)
    {
        if (v is long l) return l;
        if (v is string s && long.TryParse(s.Trim(), NumberStyles.Integer, Inv, out l)) return l;
        // A string that is not an integer, such as '1.5' or 'true', reaches here and gives 1,
        // where SQL Server fails the conversion to int with error 245.
        if (TryNum(v, out double d)) return (long)Math.Truncate(d);
        throw new SqlError(245, $"Conversion failed when converting the value '{ToStr(v)}' to data type int.");
    }
    public static double ToDouble(object v)
    {
        if (TryNum(v, out double d)) return d;
        throw new SqlError(8114, $"Error converting data type nvarchar '{ToStr(v)}' to numeric.");
    }
    public static decimal ToDecimal(object v)
    {
        if (v is long l) return l;
        if (v is string s && decimal.TryParse(s.Trim(), NumberStyles.Float, Inv, out var m)) return m;
        return (decimal)ToDouble(v);
    }

    static readonly string[] dateFormats = { "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyyMMdd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "yyyyMMdd HH:mm:ss", "HH:mm:ss", "HH:mm" };
    public static bool TryDate(object v, out DateTime d)
    {
        d = default;
        if (v is string s)
        {
            s = s.Trim();
            if (DateTime.TryParseExact(s, dateFormats, Inv, DateTimeStyles.AllowWhiteSpaces, out d)) { if (s.Length <= 8 && s.Contains(':')) d = new DateTime(1900, 1, 1) + d.TimeOfDay; return true; }
            return DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, out d);
        }
        if (v is long || v is double) { d = new DateTime(1900, 1, 1).AddDays(ToDouble(v)); return true; }
        return false;
    }
    public static DateTime ToDate(object v)
    {
        if (TryDate(v, out var d)) return d;
        throw new SqlError(241, "Conversion failed when converting date and/or time from character string.");
    }
    public static bool LooksDate(string s) => s.Length >= 19 && s.Length <= 23 && s[4] == '-' && s[7] == '-' && s[10] == ' ' && s[13] == ':' && TryDate(s, out _);

    /// <summary>
    /// Doubles are written in full (1234567 as '1234567'), where SQL Server's default
    /// float-to-string conversion keeps six significant digits ('1.23457e+006').
    /// </summary>
    public static string ToStr(object v) => v switch
    {
        null => null,
        string s => s,
        long l => l.ToString(Inv),
        double d => d == Math.Floor(d) && Math.Abs(d) < 1e15 ? ((long)d).ToString(Inv) : d.ToString("0.###############", Inv),
        byte[] b => Encoding.Unicode.GetString(b),
        DateTime t => DateStr(t),
        _ => Convert.ToString(v, Inv)
    };

    // The base name and arguments of a T-SQL type ("decimal(18,2)" -> decimal, 18, 2).
    public static (string name, int a, int b) ParseType(string t)
    {
        t = t.Trim().ToLowerInvariant().Replace("[", "").Replace("]", "");
        int p = t.IndexOf('(');
        if (p < 0) return (t.Trim(), -1, -1);
        string n = t[..p].Trim();
        var args = t[(p + 1)..].TrimEnd(')', ' ').Split(',');
        int A(int i) => i < args.Length ? (args[i].Trim() == "max" ? -2 : int.TryParse(args[i].Trim(), out int x) ? x : -1) : -1;
        return (n, A(0), A(1));
    }

    public static bool IsCharType(string n) => n is "char" or "varchar" or "nchar" or "nvarchar" or "text" or "ntext" or "sysname" or "xml";

    // CONVERT / CAST, and the conversion made when a value is assigned to a typed variable.
    public static object Cast(string type, object v, int style = -1)
    {
        if (v == null) return null;
        var (n, a, b) = ParseType(type);
        switch (n)
        {
            case "int": case "bigint": case "smallint": case "tinyint":
                if (v is string s0 && s0.Trim() == "") return 0L;
                if (v is double dd) return (long)Math.Truncate(dd);
                return ToLong(v);
            case "bit":
                if (v is string sb && !TryNum(sb, out _)) throw new SqlError(245, $"Conversion failed when converting the varchar value '{sb}' to data type bit.");
                return ToDouble(v) != 0 ? 1L : 0L;
            case "decimal": case "numeric": case "money": case "smallmoney":
                {
                    int sc = n is "money" or "smallmoney" ? 4 : b < 0 ? 0 : b;
                    double d = v is string s1 && s1.Trim() == "" ? throw new SqlError(8114, "Error converting data type varchar to numeric.") : ToDouble(v);
                    // The result is a rounded double that is never checked against the precision,
                    // so 12345 cast to decimal(3,0) passes, where SQL Server raises an arithmetic
                    // overflow error.
                    return Math.Round(d, sc, MidpointRounding.AwayFromZero);
                }
            case "float": case "real": return ToDouble(v);
            case "datetime": case "smalldatetime": case "datetime2": case "date":
                {
                    var d = ToDate(v);
                    if (n == "date") d = d.Date;
                    // Seconds are dropped, so 10:15:45 gives 10:15:00, where SQL Server's
                    // smalldatetime rounds to the nearest minute, 10:16:00.
                    if (n == "smalldatetime") d = new DateTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, 0);
                    return DateStr(d);
                }
            case "time": return ToDate(v).ToString("HH:mm:ss", Inv);
            case "uniqueidentifier": return Guid.Parse(ToStr(v)).ToString().ToUpperInvariant();
            // A number gives its 8 little-endian bytes, where SQL Server gives the big-endian
            // bytes of the value's own type (0x00000001 for the int 1).
            case "varbinary": case "binary": case "image": return v is byte[] ? v : v is string sx ? Encoding.Unicode.GetBytes(sx) : BitConverter.GetBytes(ToLong(v));
        }
        if (IsCharType(n))
        {
            string s;
            if (v is string vs && style >= 0 && TryDate(vs, out var dt) && LooksDate(vs)) s = DateStyle(dt, style);
            else s = ToStr(v);
            if (a > 0 && s.Length > a) s = s[..a];
            if ((n == "char" || n == "nchar") && a > 0 && s.Length < a) s = s.PadRight(a);
            return s;
        }
        return v;
    }

    /// <summary>
    /// Unlisted styles fall to the last format, which zero-pads the day ('Jan 01 2000'). SQL Server
    /// space-pads it ('Jan  1 2000') and rejects unknown styles.
    /// </summary>
    static string DateStyle(DateTime d, int style) => style switch
    {
        1 => d.ToString("MM/dd/yy", Inv), 101 => d.ToString("MM/dd/yyyy", Inv),
        2 => d.ToString("yy.MM.dd", Inv), 102 => d.ToString("yyyy.MM.dd", Inv),
        3 => d.ToString("dd/MM/yy", Inv), 103 => d.ToString("dd/MM/yyyy", Inv),
        4 => d.ToString("dd.MM.yy", Inv), 104 => d.ToString("dd.MM.yyyy", Inv),
        5 => d.ToString("dd-MM-yy", Inv), 105 => d.ToString("dd-MM-yyyy", Inv),
        8 or 108 => d.ToString("HH:mm:ss", Inv),
        10 => d.ToString("MM-dd-yy", Inv), 110 => d.ToString("MM-dd-yyyy", Inv),
        11 => d.ToString("yy/MM/dd", Inv), 111 => d.ToString("yyyy/MM/dd", Inv),
        12 => d.ToString("yyMMdd", Inv), 112 => d.ToString("yyyyMMdd", Inv),
        114 => d.ToString("HH:mm:ss:fff", Inv),
        20 or 120 => d.ToString("yyyy-MM-dd HH:mm:ss", Inv),
        21 or 121 or 25 => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv),
        23 => d.ToString("yyyy-MM-dd", Inv),
        126 => d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv),
        _ => d.ToString("MMM dd yyyy h:mmtt", Inv)
    };

    // T-SQL '+': strings concatenate, numbers add, a date plus a number adds days.
    public static object Add(object a, object b)
    {
        if (a == null || b == null) return null;
        if (a is string sa && b is string sb) return sa + sb;
        if (a is byte[] ba && b is byte[] bb) return ba.Concat(bb).ToArray();
        if (a is string da && IsNum(b) && LooksDate(da)) return DateStr(ToDate(da).AddDays(ToDouble(b)));
        if (b is string db && IsNum(a) && LooksDate(db)) return DateStr(ToDate(db).AddDays(ToDouble(a)));
        if (a is long la && b is long lb) return la + lb;
        if (a is string s1 && !TryNum(s1, out _)) throw new SqlError(245, $"Conversion failed when converting the varchar value '{s1}' to data type int.");
        if (b is string s2 && !TryNum(s2, out _)) throw new SqlError(245, $"Conversion failed when converting the varchar value '{s2}' to data type int.");
        double r = ToDouble(a) + ToDouble(b);
        if ((a is long || a is string) && (b is long || b is string) && r == Math.Floor(r) && Math.Abs(r) < 9e18) return (long)r;
        return r;
    }

    // The TDS column type for a declared SQL type name (null when it names none).
    public static Col ColFor(string decl)
    {
        if (string.IsNullOrEmpty(decl)) return null;
        var (n, a, b) = ParseType(decl);
        var c = new Col();
        switch (n)
        {
            case "int": case "integer": case "int4": c.Type = CT.Int4; break;
            case "bigint": c.Type = CT.Int8; break;
            case "smallint": c.Type = CT.Int2; break;
            case "tinyint": c.Type = CT.Int1; break;
            case "bit": c.Type = CT.Bit; break;
            case "decimal": case "numeric": c.Type = CT.Decimal; c.Prec = (byte)(a > 0 ? Math.Min(a, 38) : 18); c.Scale = (byte)(b > 0 ? b : 0); break;
            case "money": c.Type = CT.Decimal; c.Prec = 19; c.Scale = 4; break;
            case "smallmoney": c.Type = CT.Decimal; c.Prec = 10; c.Scale = 4; break;
            case "float": case "double": c.Type = CT.Float8; break;
            case "real": c.Type = CT.Float4; break;
            // date and datetime2 go out as the legacy datetime type and time as nvarchar, where
            // SQL Server sends each its own TDS type to TDS 7.3 clients.
            case "datetime": case "smalldatetime": case "date": case "datetime2": c.Type = CT.DateTime; break;
            case "uniqueidentifier": c.Type = CT.Guid; break;
            case "varbinary": case "binary": case "image": case "timestamp": case "rowversion": c.Type = CT.VarBinary; break;
            default: if (IsCharType(n) || n == "time") { c.Type = CT.NVarChar; c.Max = n is "text" or "ntext" or "xml" || a == -2; break; } return null;
        }
        return c;
    }

    static bool Fits(Col c, object v)
    {
        if (v == null) return true;
        switch (c.Type)
        {
            case CT.NVarChar: return v is string || IsNum(v);
            case CT.VarBinary: return v is byte[];
            case CT.DateTime: return v is string s && TryDate(s, out _);
            case CT.Guid: return v is string g && Guid.TryParse(g, out _);
            case CT.Float4: case CT.Float8: case CT.Decimal: return TryNum(v, out _);
            default: return v is long || (v is double d && d == Math.Floor(d)) || (v is string s2 && long.TryParse(s2.Trim(), out _));
        }
    }

    // The column types of a result: the declared ones where they hold, else inferred from the values.
    public static List<Col> Columns(List<string> names, List<string> decls, List<object[]> rows)
    {
        var cols = new List<Col>();
        for (int i = 0; i < names.Count; i++)
        {
            var c = ColFor(decls[i]);
            if (c != null && !rows.All(r => Fits(c, r[i]))) c = null;
            if (c == null)
            {
                var vals = rows.Select(r => r[i]).Where(v => v != null).ToList();
                c = new Col();
                if (vals.Count == 0) c.Type = CT.Int4;
                else if (vals.All(v => v is long)) c.Type = vals.All(v => (long)v >= int.MinValue && (long)v <= int.MaxValue) ? CT.Int4 : CT.Int8;
                else if (vals.All(v => v is long || v is double)) c.Type = CT.Float8;
                else if (vals.All(v => v is byte[])) c.Type = CT.VarBinary;
                else if (vals.All(v => v is string s && LooksDate(s))) c.Type = CT.DateTime;
                else c.Type = CT.NVarChar;
            }
            if (c.Type == CT.NVarChar && rows.Any(r => r[i] is string s && s.Length > 4000)) c.Max = true;
            if (c.Type == CT.VarBinary && rows.Any(r => r[i] is byte[] b && b.Length > 8000)) c.Max = true;
            c.Name = names[i];
            cols.Add(c);
        }
        return cols;
    }
}
