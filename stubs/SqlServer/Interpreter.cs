// Stands in for SQL Server: runs T-SQL batches, procedures and functions on a SQLite file per database.
using Microsoft.Data.Sqlite;

namespace SqlServer;

/// <summary>
/// Imitates SQL Server on SQLite, keeping one SQLite file per database. A batch is split into Stmt
/// records by Parser. Engine runs control flow, variables, cursors, transactions and EXEC in C#,
/// with a Frame per batch or call, and hands other statements to the translator for SQLite SQL.
/// Procedures, functions and triggers are kept as source text in the __procs table and parsed again
/// when used, with the parsed Routine cached by that text. T-SQL built-ins run as SQLite functions
/// registered on each connection, and catalogue views such as sysobjects and sys_tables are temp
/// views over SQLite's own tables.
/// </summary>
class Stmt
{
    public string Kind = ""; public int A, B;
    public List<Tok> T;
    public List<Stmt> Body; public Stmt Then, Else; public int CondA, CondB;
}

class Frame
{
    public Dictionary<string, object> Vars = new(StringComparer.OrdinalIgnoreCase);
    public Dictionary<string, string> Types = new(StringComparer.OrdinalIgnoreCase);
    public Dictionary<string, string> TableVars = new(StringComparer.OrdinalIgnoreCase);
    public Dictionary<string, (List<object[]> rows, int pos, int a, int b, List<Tok> t)> Cursors = new(StringComparer.OrdinalIgnoreCase);
    public List<string> Temps = new();
    public object Ret; public string Proc = "";
}

class Routine
{
    public string Kind = "P", Name = "", RetType = "", TableVar;
    public List<(string name, string type, List<Tok> def, bool output)> Params = new();
    public List<Stmt> Body; public List<Tok> T; public int SelA, SelB, ColsA, ColsB;
    public string Table; public HashSet<string> Events = new(StringComparer.OrdinalIgnoreCase); public bool Instead;
}

enum Flow { Normal, Break, Continue, Return }

class Engine
{
    public string DbName, User; readonly string loginDb;
    public Func<bool> Cancelled = () => false;
    SqliteConnection cn;
    long? trgIdentity; // @@IDENTITY after a statement whose triggers inserted: the statement's own (the trigger tables here keep no identity)
    readonly Translator tr;
    Frame frame = new();
    int tranCount, tempSeq;
    long rowCount; int fetchStatus = -1;
    bool noCount;
    Output output;
    SqlError lastError;
    readonly HashSet<string> attached = new(StringComparer.OrdinalIgnoreCase);
    static readonly Dictionary<string, Routine> routineCache = new();
    static readonly object initLock = new();

    public Engine(string db, string user)
    {
        User = user; tr = new Translator(this); loginDb = db;
        Open(db);
    }

    static string FileOf(string db) => Path.Combine(Program.DataDir, db.ToLowerInvariant() + ".db");

    // A login that CREATE LOGIN made is refused with another password; other users log in as before.
    public static bool LoginRefused(string user, string password)
    {
        if (!File.Exists(FileOf("master"))) return false;
        using var c = new SqliteConnection($"Data Source={FileOf("master")};Mode=ReadOnly;Pooling=False");
        c.Open();
        using var k = c.CreateCommand();
        k.CommandText = "SELECT password FROM __logins WHERE name = @n COLLATE NOCASE";
        k.Parameters.AddWithValue("@n", user);
        try { return k.ExecuteScalar() is string p && p != password; } catch (SqliteException) { return false; }
    }

    void Open(string db)
    {
        cn?.Dispose();
        DbName = db; attached.Clear();
        string file = FileOf(db);
        lock (initLock)
        {
            bool fresh = !File.Exists(file);
            cn = new SqliteConnection($"Data Source={file};Default Timeout=30;Pooling=False");
            cn.Open();
            Register();
            Exec("PRAGMA journal_mode=WAL");
            Exec("PRAGMA foreign_keys=ON");
            Exec("CREATE TABLE IF NOT EXISTS __procs (name TEXT PRIMARY KEY COLLATE NOCASE, kind TEXT, body TEXT, disabled INTEGER DEFAULT 0)");
            Exec("CREATE TABLE IF NOT EXISTS __viewtypes (view TEXT COLLATE NOCASE, col TEXT COLLATE NOCASE, type TEXT)");
            Exec("CREATE TABLE IF NOT EXISTS __objdates (name TEXT PRIMARY KEY COLLATE NOCASE, created TEXT, modified TEXT, definition TEXT)");
            Exec("CREATE TABLE IF NOT EXISTS __params (routine TEXT COLLATE NOCASE, name TEXT, ord INTEGER, type TEXT, output INTEGER)");
            // The storage catalogue SQLite has no part of: filegroups and partition schemes (data spaces), partition functions.
            Exec("CREATE TABLE IF NOT EXISTS __dataspaces (name TEXT PRIMARY KEY COLLATE NOCASE, type TEXT, func TEXT)");
            Exec("INSERT OR IGNORE INTO __dataspaces (name, type) VALUES ('PRIMARY', 'FG')");
            Exec("CREATE TABLE IF NOT EXISTS __partfuncs (name TEXT PRIMARY KEY COLLATE NOCASE, on_right INTEGER, fanout INTEGER)");
            if (db.Equals("master", StringComparison.OrdinalIgnoreCase)) Exec("CREATE TABLE IF NOT EXISTS __logins (name TEXT PRIMARY KEY COLLATE NOCASE, password TEXT)");
            SysViews();
            foreach (var other in Directory.GetFiles(Program.DataDir, "*.db").Select(Path.GetFileNameWithoutExtension).Where(n => !n.Equals(db, StringComparison.OrdinalIgnoreCase)).Take(8))
                AttachDb(other);
            if (fresh && !(db.ToLowerInvariant() is "master" or "tempdb" or "model" or "msdb")) RunSchema();
        }
    }

    public void Close() { try { cn?.Dispose(); } catch { } }

    bool inSchema;
    void RunSchema()
    {
        if (!Directory.Exists(Program.SchemaDir)) return;
        inSchema = true;
        foreach (var f in Directory.GetFiles(Program.SchemaDir, "*.sql").OrderBy(x => Path.GetFileName(x), StringComparer.Ordinal))
        {
            int n = 0, bad = 0;
            var batches = System.Text.RegularExpressions.Regex.Split(File.ReadAllText(f), @"^\s*GO\s*;?\s*(?:--.*)?$", System.Text.RegularExpressions.RegexOptions.Multiline | System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            foreach (var b in batches)
            {
                if (b.Trim() == "") continue;
                var o = new Output(new TdsWriter(), null);
                n++;
                try { RunBatchCore(b, new Frame(), o); if (o.HadError) bad++; }
                catch (Exception e) { bad++; Console.Error.WriteLine($"{Path.GetFileName(f)}: {e.Message}\n{b.Trim()[..Math.Min(300, b.Trim().Length)]}"); }
            }
            Console.WriteLine($"{DbName}: {Path.GetFileName(f)}: {n} batches, {bad} with errors");
        }
        inSchema = false;
    }

    void Exec(string sql)
    {
        Program.Trace("  sqlite: " + sql);
        using var c = cn.CreateCommand(); c.CommandText = sql;
        try { c.ExecuteNonQuery(); } catch (SqliteException e) { throw Map(e, sql); }
    }
    object Scalar(string sql, params (string, object)[] ps)
    {
        using var c = cn.CreateCommand(); c.CommandText = sql;
        foreach (var (n, v) in ps) c.Parameters.AddWithValue(n, v ?? DBNull.Value);
        var r = c.ExecuteScalar();
        return r is DBNull ? null : r;
    }

    void SysViews()
    {
        const string objs = "SELECT m.name, CASE m.type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'K' END AS xtype, CASE m.type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'K' END AS type, m.rowid AS id, m.rowid AS object_id, 1 AS uid, 1 AS schema_id, d.created AS create_date, d.modified AS modify_date, 0 AS is_ms_shipped FROM main.sqlite_master m LEFT JOIN main.__objdates d ON d.name = m.name WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite%' AND m.name NOT LIKE '!_!_%' ESCAPE '!' UNION ALL SELECT p.name, kind, kind, 1000000 + p.rowid, 1000000 + p.rowid, 1, 1, d.created, d.modified, 0 FROM main.__procs p LEFT JOIN main.__objdates d ON d.name = p.name";
        const string cols = "SELECT m.name AS TABLE_NAME, 'dbo' AS TABLE_SCHEMA, p.name AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, replace(lower(CASE WHEN instr(p.type, '(') > 0 THEN substr(p.type, 1, instr(p.type, '(') - 1) ELSE p.type END), 'integer', 'int') AS DATA_TYPE, CASE p.\"notnull\" WHEN 1 THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, m.rowid AS object_id, m.rowid AS id, p.name AS name, p.cid + 1 AS column_id, CASE WHEN lower(p.type) LIKE '%char%(max)%' THEN -1 WHEN lower(p.type) LIKE '%char%(%' THEN CAST(substr(p.type, instr(p.type, '(') + 1) AS INTEGER) END AS CHARACTER_MAXIMUM_LENGTH, CASE WHEN lower(p.type) LIKE 'decimal(%' OR lower(p.type) LIKE 'numeric(%' THEN CAST(substr(p.type, instr(p.type, '(') + 1) AS INTEGER) WHEN lower(p.type) IN ('int', 'integer') THEN 10 WHEN lower(p.type) = 'bigint' THEN 19 WHEN lower(p.type) = 'smallint' THEN 5 WHEN lower(p.type) = 'tinyint' THEN 3 WHEN lower(p.type) = 'float' THEN 53 END AS NUMERIC_PRECISION, CASE WHEN instr(p.type, ',') > 0 THEN CAST(substr(p.type, instr(p.type, ',') + 1) AS INTEGER) WHEN lower(p.type) IN ('int', 'integer', 'bigint', 'smallint', 'tinyint', 'decimal', 'numeric') THEN 0 END AS NUMERIC_SCALE FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view')";
        Exec($"CREATE TEMP VIEW IF NOT EXISTS sysobjects AS {objs}");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_objects\" AS SELECT * FROM sysobjects");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_tables\" AS SELECT * FROM sysobjects WHERE xtype = 'U'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_views\" AS SELECT * FROM sysobjects WHERE xtype = 'V'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_procedures\" AS SELECT * FROM sysobjects WHERE xtype = 'P'");
        Exec($"CREATE TEMP VIEW IF NOT EXISTS \"sys_columns\" AS {cols}");
        Exec("CREATE TEMP VIEW IF NOT EXISTS syscolumns AS SELECT * FROM \"sys_columns\"");
        Exec($"CREATE TEMP VIEW IF NOT EXISTS \"information_schema_columns\" AS {cols}");
        // TABLE_CATALOG is the fixed text 'db' for every table, where SQL Server gives the name of
        // the database.
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"information_schema_tables\" AS SELECT 'db' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE xtype WHEN 'V' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM sysobjects WHERE xtype IN ('U','V')");
        foreach (var v in new[] { "syslogins", "sysusers", "sys_syslogins", "sys_sysusers", "sys_server_principals", "sys_database_principals", "sys_sql_logins" })
            Exec($"CREATE TEMP VIEW IF NOT EXISTS \"{v}\" AS SELECT tsql_user() AS name, tsql_user() AS loginname, 1 AS principal_id, 1 AS uid, 'S' AS type" +
                 (DbName.Equals("master", StringComparison.OrdinalIgnoreCase) && !v.Contains("users") && !v.Contains("database") ? " UNION ALL SELECT name, name, 1 + rowid, 1 + rowid, 'S' FROM main.__logins WHERE name <> tsql_user() COLLATE NOCASE" : ""));
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"tempdb_sysobjects\" AS SELECT name, 'U' AS xtype, 'U' AS type, rowid AS id, rowid AS object_id FROM sqlite_temp_master WHERE type = 'table'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_triggers\" AS SELECT name, disabled AS is_disabled, 1000000 + rowid AS object_id FROM main.__procs WHERE kind = 'TR'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_sql_modules\" AS SELECT o.id AS object_id, d.definition AS definition FROM sysobjects o JOIN main.__objdates d ON d.name = o.name WHERE o.xtype IN ('V','P','FN','IF','TF','TR')");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_identity_columns\" AS SELECT m.rowid AS object_id, p.name AS name, p.cid + 1 AS column_id FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND p.pk = 1 AND m.sql LIKE '%AUTOINCREMENT%'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_data_spaces\" AS SELECT name, rowid AS data_space_id, type, CASE type WHEN 'FG' THEN 'ROWS_FILEGROUP' ELSE 'PARTITION_SCHEME' END AS type_desc, CASE rowid WHEN 1 THEN 1 ELSE 0 END AS is_default, func FROM main.__dataspaces");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_filegroups\" AS SELECT name, data_space_id, type, type_desc, is_default FROM \"sys_data_spaces\" WHERE type = 'FG'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_partition_functions\" AS SELECT name, rowid AS function_id, 'R' AS type, 'RANGE' AS type_desc, fanout, on_right AS boundary_value_on_right FROM main.__partfuncs");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"sys_partition_schemes\" AS SELECT d.name, d.data_space_id, d.type, d.type_desc, f.function_id FROM \"sys_data_spaces\" d JOIN \"sys_partition_functions\" f ON f.name = d.func WHERE d.type = 'PS'");
        // The database's one data file (in PRIMARY, named after the database) is its SQLite file; its log is SQLite's write-ahead log.
        string file = FileOf(DbName).Replace("'", "''"), dbn = DbName.Replace("'", "''");
        Exec($"CREATE TEMP VIEW IF NOT EXISTS \"sys_database_files\" AS SELECT 1 AS file_id, 0 AS type, 'ROWS' AS type_desc, 1 AS data_space_id, '{dbn}' AS name, '{file}' AS physical_name UNION ALL SELECT 2, 1, 'LOG', 0, '{dbn}_log', '{file}-wal'");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"information_schema_parameters\" AS SELECT 'dbo' AS SPECIFIC_SCHEMA, routine AS SPECIFIC_NAME, ord AS ORDINAL_POSITION, CASE output WHEN 1 THEN 'INOUT' ELSE 'IN' END AS PARAMETER_MODE, name AS PARAMETER_NAME, type AS DATA_TYPE FROM main.__params");
        Exec("CREATE TEMP VIEW IF NOT EXISTS \"information_schema_routines\" AS SELECT name AS ROUTINE_NAME, 'dbo' AS ROUTINE_SCHEMA, CASE kind WHEN 'P' THEN 'PROCEDURE' ELSE 'FUNCTION' END AS ROUTINE_TYPE FROM main.__procs");
    }

    // ---- hooks the translator calls ----
    public string TableVar(string v) => frame.TableVars.TryGetValue(v, out var t) ? t : null;

    public string AttachDb(string db)
    {
        if (db.Equals(DbName, StringComparison.OrdinalIgnoreCase)) return null;
        if (db.Equals("tempdb", StringComparison.OrdinalIgnoreCase)) return "temp";
        if (attached.Contains(db)) return db;
        // A database that is named but has no file yet is made here, along with the schema scripts
        // for a new user database. SQL Server instead reports that the database does not exist.
        if (!File.Exists(FileOf(db))) new Engine(db, User).Close();
        using (var c = cn.CreateCommand()) { c.CommandText = $"ATTACH DATABASE @f AS {Translator.Quote(db)}"; c.Parameters.AddWithValue("@f", FileOf(db)); c.ExecuteNonQuery(); }
        attached.Add(db);
        return db;
    }

    public string RoutineKind(string name) => Scalar("SELECT kind FROM main.__procs WHERE name = @n", ("@n", name)) as string;

    Routine GetRoutine(string name)
    {
        var body = Scalar("SELECT body FROM main.__procs WHERE name = @n", ("@n", name)) as string;
        if (body == null) return null;
        lock (routineCache)
        {
            if (routineCache.TryGetValue(body, out var r)) return r;
            r = ParseRoutine(Lexer.Lex(body));
            routineCache[body] = r; return r;
        }
    }

    // A table-valued function used in FROM: run it into a temp table and use that table.
    public string Materialize(string fn, List<string> args, Translated t)
    {
        var r = GetRoutine(fn);
        var vals = args.Count == 0 ? new object[0] : Row("SELECT " + string.Join(", ", args), t);
        string name = "#tvf" + (++tempSeq);
        var f = NewFrame(r, vals.Select(v => (v, false)).ToList(), null);
        var keep = frame; frame = f;
        try
        {
            if (r.Kind == "IF")
            {
                var q = tr.Query(r.T, r.SelA, r.SelB);
                Run($"CREATE TEMP TABLE {Translator.Quote(name)} AS {q.Sql}", q);
            }
            else
            {
                string tv = r.TableVar + "_" + (++tempSeq);
                f.TableVars[r.TableVar] = tv;
                Exec($"CREATE TEMP TABLE {Translator.Quote(tv)} {TableBody(r.T, r.ColsA, r.ColsB)}");
                f.Temps.Add(tv);
                RunStmts(r.Body, new Output(new TdsWriter(), null));
                // The table variable itself becomes the result, so its columns keep their declared types (a copy would keep only SQLite's affinities).
                Exec($"ALTER TABLE temp.{Translator.Quote(f.TableVars[r.TableVar])} RENAME TO {Translator.Quote(name)}");
                f.Temps.Remove(f.TableVars[r.TableVar]);
            }
        }
        finally { DropTemps(f); frame = keep; }
        frame.Temps.Add(name);
        return name;
    }

    // STRING_SPLIT(s, sep) in FROM / CROSS APPLY: the pieces go into a temp table with one column, value.
    public string Split(List<string> args, Translated t)
    {
        var v = Row($"SELECT {args[0]}, {args[1]}", t);
        string name = "#split" + (++tempSeq);
        Exec($"CREATE TEMP TABLE {Translator.Quote(name)} (value TEXT COLLATE TSQL)");
        if (v[0] != null)
            foreach (var part in Conv.ToStr(v[0]).Split(Conv.ToStr(v[1]) ?? ","))
                Scalar($"INSERT INTO temp.{Translator.Quote(name)} VALUES (@v)", ("@v", part));
        frame.Temps.Add(name);
        return name;
    }

    // ---- running SQL on SQLite ----
    class Result { public List<string> Names = new(), Decls = new(); public List<object[]> Rows = new(); public int Affected; }

    Result Run(string sql, Translated t)
    {
        Program.Trace("  sqlite: " + sql);
        using var c = cn.CreateCommand();
        c.CommandText = sql;
        foreach (var v in t.Vars)
        {
            object val;
            // Here @@SPID is always 51, @@NESTLEVEL is always 1, and @@VERSION, @@SERVERNAME and
            // @@LANGUAGE are fixed texts. Any other name in this form gives NULL. SQL Server gives
            // each session its own id, raises @@NESTLEVEL with each nested procedure or trigger
            // call, and refuses an unknown @@ name.
            if (v.StartsWith("@__"))
                val = v[3..].ToLowerInvariant() switch
                {
                    "rowcount" => rowCount, "fetch_status" => (long)fetchStatus, "trancount" => (long)tranCount, "error" => (long)errNo,
                    "identity" => trgIdentity ?? SQLitePCL.raw.sqlite3_last_insert_rowid(cn.Handle), "spid" => 51L, "version" => "Microsoft SQL Server (stand-in on SQLite)", "servername" => "SQLSTANDIN", "language" => "us_english", "nestlevel" => 1L,
                    _ => null
                };
            else if (!frame.Vars.TryGetValue(v, out val)) throw new SqlError(137, $"Must declare the scalar variable \"{v}\".");
            c.Parameters.AddWithValue(v, val ?? DBNull.Value);
        }
        var res = new Result();
        try
        {
            using var r = c.ExecuteReader();
            do
            {
                if (r.FieldCount == 0) continue;
                for (int i = 0; i < r.FieldCount; i++) { res.Names.Add(r.GetName(i)); res.Decls.Add(Decl(r, i)); }
                while (r.Read())
                {
                    var row = new object[r.FieldCount];
                    for (int i = 0; i < row.Length; i++) { var x = r.GetValue(i); row[i] = x is DBNull ? null : x; }
                    res.Rows.Add(row);
                }
                break;
            } while (r.NextResult());
            res.Affected = r.RecordsAffected;
        }
        catch (SqliteException e) { throw Map(e, sql); }
        return res;
    }

    static readonly System.Reflection.FieldInfo recField = typeof(SqliteDataReader).GetField("_record", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
    // The declared type with its arguments ("decimal(18,2)"), which GetDataTypeName cuts short.
    static string Decl(SqliteDataReader r, int i)
    {
        try
        {
            var rec = recField.GetValue(r);
            var h = (SQLitePCL.sqlite3_stmt)rec.GetType().GetProperty("Handle", System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(rec);
            return SQLitePCL.raw.sqlite3_column_decltype(h, i).utf8_to_string();
        }
        catch { return null; }
    }

    [ThreadStatic] static SqlError funcError;
    static SqlError Map(SqliteException e, string sql)
    {
        if (funcError != null && e.Message.Contains(funcError.Message)) { var fe = funcError; funcError = null; return fe; }
        string m = e.Message; int p = m.IndexOf("'"); m = p >= 0 && m.StartsWith("SQLite Error") ? m[(p + 1)..].TrimEnd('.', '\'') : m;
        Console.Error.WriteLine($"SQL error: {m}\n  in: {sql}");
        string Tail(string k) { int i = m.IndexOf(k); return i < 0 ? "" : m[(i + k.Length)..].Trim(); }
        // Every SQLite UNIQUE failure comes out as 2627 naming a PRIMARY KEY, and every NOT NULL
        // failure as 515 ending "INSERT fails." SQL Server says UNIQUE KEY for a unique
        // constraint, uses 2601 for a unique index, and says "UPDATE fails." for an update.
        if (m.Contains("UNIQUE constraint failed")) return new SqlError(2627, $"Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object 'dbo.{Tail("failed:").Split('.')[0]}'.");
        if (m.Contains("NOT NULL constraint failed")) { var x = Tail("failed:").Split('.'); return new SqlError(515, $"Cannot insert the value NULL into column '{x[^1]}', table '{x[0]}'; column does not allow nulls. INSERT fails."); }
        if (m.Contains("FOREIGN KEY constraint failed")) return new SqlError(547, "The statement conflicted with a FOREIGN KEY constraint.");
        if (m.Contains("no such table: tsql_udf") && System.Text.RegularExpressions.Regex.Match(sql, @"(?:FROM|JOIN|APPLY)\s+tsql_udf\('([^']+)'", System.Text.RegularExpressions.RegexOptions.IgnoreCase) is { Success: true } fm) return new SqlError(208, $"Invalid object name 'dbo.{fm.Groups[1].Value}'.");
        if (m.Contains("no such table:")) return new SqlError(208, $"Invalid object name '{Tail("no such table:")}'.");
        if (m.Contains("no such column:")) return new SqlError(207, $"Invalid column name '{Tail("no such column:")}'.");
        if (m.Contains("no such function:")) return new SqlError(195, $"'{Tail("no such function:")}' is not a recognized built-in function name.");
        if (m.Contains("already exists")) return new SqlError(2714, $"There is already an object named '{m.Split(' ').Skip(1).FirstOrDefault()?.Trim('"')}' in the database.");
        if (m.Contains("syntax error") || m.Contains("incomplete input") || m.Contains("unrecognized token")) return new SqlError(102, $"Incorrect syntax: {m}");
        return e.InnerException is SqlError se ? se : new SqlError(50000, m);
    }

    object[] Row(string sql, Translated t)
    {
        var r = Run(sql, t);
        return r.Rows.Count > 0 ? r.Rows[0] : new object[r.Names.Count];
    }

    // ---- batches ----
    public void RunBatch(string sql, Frame f, Output o)
    {
        Program.Trace("batch: " + sql);
        try { RunBatchCore(sql, f ?? new Frame(), o); }
        catch (Exception e) when (e is not CancelledException) { if (e is not SqlError) Console.Error.WriteLine(e); o.Error(e); }
    }

    void RunBatchCore(string sql, Frame f, Output o)
    {
        sql = System.Text.RegularExpressions.Regex.Replace(sql, @"CREATE\s+TYPE\s+(?:dbo\.)?(\w+)\s+AS\s+TABLE", "CREATE TABLE __type_$1", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        sql = System.Text.RegularExpressions.Regex.Replace(sql, @"\bOPTION\s*\(\s*(RECOMPILE|MAXDOP\s+\d+)\s*\)", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        var ts = Lexer.Lex(sql);
        List<Stmt> stmts;
        try { stmts = new Parser(ts).Block(true); }
        catch (ArgumentOutOfRangeException) { throw new SqlError(102, "Incorrect syntax near the end of the batch."); }
        var keep = frame; var keepOut = output; frame = f; output = o;
        try { RunStmts(stmts, o); }
        finally { foreach (var tv in f.TableVars.Values) f.Temps.Add(tv); DropTemps(f); frame = keep; output = keepOut; }
    }

    void DropTemps(Frame f)
    {
        foreach (var t in f.Temps) try { Exec($"DROP TABLE IF EXISTS temp.{Translator.Quote(t)}"); } catch { }
        f.Temps.Clear();
    }

    public Dictionary<string, object> RunRpc(string name, List<RpcParam> ps, Output o, out int? status)
    {
        status = 0;
        name = StripName(name);
        Program.Trace($"rpc: {name} " + string.Join(", ", ps.Select(p => p.Name + "=" + Conv.ToStr(p.Value))));
        var f = new Frame();
        try
        {
            switch (name.ToLowerInvariant())
            {
                case "sp_executesql":
                    {
                        var dn = Typed(f, ps.Count > 1 ? Conv.ToStr(ps[1].Value) : null);
                        for (int i = 2; i < ps.Count; i++) { if (ps[i].Name == "" && i - 2 < dn.Count) ps[i].Name = dn[i - 2]; f.Vars[ps[i].Name] = ps[i].Value; }
                        o.Depth = 1;
                        RunBatchCore(Conv.ToStr(ps[0].Value) ?? "", f, o);
                        o.Depth = 0;
                        return ps.Where(p => p.Output).ToDictionary(p => p.Name.ToLowerInvariant(), p => f.Vars.TryGetValue(p.Name, out var v) ? v : null);
                    }
                case "sp_prepexec": case "sp_prepare":
                    {
                        int h = prepared.Count + 1;
                        prepared[h] = (Conv.ToStr(ps[1].Value), Conv.ToStr(ps[2].Value));
                        var outs = new Dictionary<string, object> { [ps[0].Name.ToLowerInvariant()] = (long)h };
                        if (name.Equals("sp_prepexec", StringComparison.OrdinalIgnoreCase)) ExecPrepared(h, ps.Skip(3), f, o);
                        return outs;
                    }
                case "sp_execute": ExecPrepared((int)Conv.ToLong(ps[0].Value), ps.Skip(1), f, o); return new();
                // sp_unprepare frees nothing, so the handle can still be run with sp_execute,
                // unlike SQL Server, which discards the prepared statement.
                case "sp_unprepare": return new();
            }
            foreach (var p in ps) if (p.Name != "" && !p.Name.StartsWith("@")) p.Name = "@" + p.Name;
            var tvps = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (var p in ps.Where(p => p.Value is Tvp))
            {
                var tv = (Tvp)p.Value; string tn = "tvp_" + (++tempSeq); p.Value = null; tvps[p.Name] = tn;
                Exec($"CREATE TEMP TABLE {Translator.Quote(tn)} AS SELECT * FROM {Translator.Quote("__type_" + tv.Type)} WHERE 0");
                foreach (var row in tv.Rows)
                {
                    using var c = cn.CreateCommand(); c.CommandText = $"INSERT INTO temp.{Translator.Quote(tn)} VALUES ({string.Join(",", row.Select((_, i) => "$p" + i))})";
                    for (int i = 0; i < row.Length; i++) c.Parameters.AddWithValue("$p" + i, row[i] ?? DBNull.Value);
                    c.ExecuteNonQuery();
                }
            }
            var args = ps.Select(p => (p.Name, p.Value, p.Output)).ToList();
            var outVals = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            frame = f; output = o;
            status = CallProc(name, args, outVals, o, tvps);
            return outVals.ToDictionary(k => k.Key.ToLowerInvariant(), k => k.Value);
        }
        catch (Exception e) when (e is not CancelledException) { if (e is not SqlError) Console.Error.WriteLine(e); o.Error(e); status = null; return null; }
    }

    readonly Dictionary<int, (string decl, string sql)> prepared = new();
    void ExecPrepared(int h, IEnumerable<RpcParam> ps, Frame f, Output o)
    {
        var (decl, sql) = prepared[h];
        var names = (decl ?? "").Split(',').Select(x => x.Trim().Split(' ')[0]).ToList();
        int i = 0;
        foreach (var p in ps) { f.Vars[p.Name != "" ? p.Name : i < names.Count ? names[i] : "@P" + (i + 1)] = p.Value; i++; }
        RunBatchCore(sql, f, o);
    }

    static List<string> Typed(Frame f, string decl)
    {
        var names = new List<string>();
        if (string.IsNullOrEmpty(decl)) return names;
        var ts = Lexer.Lex(decl);
        for (int i = 0; i < ts.Count; i++)
            if (ts[i].K == K.Var && i + 1 < ts.Count && ts[i + 1].K == K.Word)
            {
                f.Types[ts[i].V] = ts[i + 1].V; names.Add(ts[i].V);
                if (!f.Vars.ContainsKey(ts[i].V)) f.Vars[ts[i].V] = null;
            }
        return names;
    }

    static string StripName(string n)
    {
        var parts = Lexer.Lex(n);
        return parts.Count == 1 ? parts[0].Last : n;
    }

    public void Begin()
    {
        // The outermost BEGIN TRANSACTION takes SQLite's write lock on the whole database file at
        // once. Another session's transaction on that file waits for the lock, unlike SQL Server,
        // where transactions touching different rows run side by side.
        if (tranCount == 0) Exec("BEGIN IMMEDIATE");
        tranCount++;
    }
    public void Commit()
    {
        if (tranCount == 0) throw new SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        if (--tranCount == 0) Exec("COMMIT");
    }
    public void Rollback()
    {
        if (tranCount == 0) throw new SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        tranCount = 0; Exec("ROLLBACK");
    }

    // ---- statements ----
    int tryDepth, errNo; bool xactAbort;
    readonly HashSet<string> saves = new(StringComparer.OrdinalIgnoreCase);
    Flow RunStmts(List<Stmt> ss, Output o)
    {
        foreach (var s in ss)
        {
            if (Cancelled()) throw new CancelledException();
            Flow fl;
            try
            {
                try { fl = RunStmt(s, o); }
                catch (ArgumentOutOfRangeException) { throw new SqlError(102, $"Incorrect syntax near '{s.T[Math.Min(s.B, s.T.Count) - 1]}'."); }
            }
            catch (SqlError e) when (tryDepth == 0 && !xactAbort && (e.Number is 2627 or 2601 or 515 or 547 || e.Raised))
            {
                lastError = e; o.Error(e); fl = Flow.Normal; errNo = e.Number; continue;
            }
            catch (SqlError e) { errNo = e.Number; if (xactAbort && tryDepth == 0 && tranCount > 0 && !e.Raised) Rollback(); throw; }
            if (s.Kind is not ("block" or "if" or "while" or "try")) errNo = 0;
            if (fl != Flow.Normal) return fl;
        }
        return Flow.Normal;
    }

    Flow RunStmt(Stmt s, Output o)
    {
        var t = s.T;
        switch (s.Kind)
        {
            case "block": return RunStmts(s.Body, o);
            case "if": return Cond(s) ? RunStmt(s.Then, o) : s.Else != null ? RunStmt(s.Else, o) : Flow.Normal;
            case "while":
                while (Cond(s))
                {
                    var fl = RunStmt(s.Then, o);
                    if (fl == Flow.Break) break;
                    if (fl == Flow.Return) return fl;
                }
                return Flow.Normal;
            case "break": return Flow.Break;
            case "continue": return Flow.Continue;
            case "return":
                if (s.B > s.A + 1) frame.Ret = Eval(t, s.A + 1, s.B);
                return Flow.Return;
            case "try":
                tryDepth++;
                try { var fl = RunStmts(s.Body, o); tryDepth--; return fl; }
                catch (Exception e) when (e is not CancelledException) { tryDepth--; lastError = e as SqlError ?? new SqlError(50000, e.Message); return RunStmt(s.Else, o); }
            case "declare": Declare(t, s.A + 1, s.B); return Flow.Normal;
            case "set": Set(t, s.A + 1, s.B); return Flow.Normal;
            case "exec": case "execute": Execute(t, s.A + 1, s.B, o); return Flow.Normal;
            case "procname": Execute(t, s.A, s.B, o); return Flow.Normal;
            case "print": o.Info(Conv.ToStr(Eval(t, s.A + 1, s.B)) ?? ""); return Flow.Normal;
            case "raiserror": case "throw": Raise(s); return Flow.Normal;
            case "begintran": Begin(); o.TranEvent(8); return Flow.Normal;
            case "commit": if (tranCount > 0) { Commit(); if (tranCount == 0) o.TranEvent(9); } return Flow.Normal;
            case "rollback":
                if (s.B > s.A + 1 && saves.Contains(t[s.B - 1].V) && tranCount > 0) { Exec($"ROLLBACK TO {Translator.Quote(t[s.B - 1].V)}"); return Flow.Normal; }
                if (tranCount > 0) { Rollback(); o.TranEvent(10); }
                return Flow.Normal;
            case "save":
                if (tranCount == 0) throw new SqlError(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.");
                saves.Add(t[s.B - 1].V); Exec($"SAVEPOINT {Translator.Quote(t[s.B - 1].V)}"); return Flow.Normal;
            // USE opens the database's file and makes it when it is missing, running the schema
            // scripts for a new user database. SQL Server fails with error 911 for a database that
            // does not exist.
            case "use": if (inSchema) return Flow.Normal; Open(Translator.NameText(t[s.A + 1])); o.EnvDb(DbName); return Flow.Normal;
            case "routine": CreateRoutine(s); return Flow.Normal;
            case "open": case "fetch": case "close": case "deallocate": Cursor(s); return Flow.Normal;
            case "waitfor":
                // Only WAITFOR DELAY waits, and only when its text parses as a .NET TimeSpan.
                // WAITFOR TIME returns at once, where SQL Server waits until that time of day.
                if (t[s.A + 1].Is("DELAY") && TimeSpan.TryParse(Conv.ToStr(Eval(t, s.A + 2, s.B)), out var delay)) Thread.Sleep(delay);
                return Flow.Normal;
            // GRANT, DENY and REVOKE change no permissions, and GOTO jumps nowhere; all four are
            // skipped. SQL Server applies the permission or carries on at the label.
            case "grant": case "deny": case "revoke": case "goto": return Flow.Normal;
            case "backup": case "restore": Backup(s); return Flow.Normal;
            case "end": case "else": throw new SqlError(156, $"Incorrect syntax near the keyword '{t[s.A].V}'.");
        }
        if ((s.Kind is "enable" or "disable") || (s.Kind == "alter" && TopLevel(t, s.A, s.B, "TRIGGER") > 0 && (TopLevel(t, s.A, s.B, "ENABLE") > 0 || TopLevel(t, s.A, s.B, "DISABLE") > 0)))
        {
            int k = TopLevel(t, s.A, s.B, "TRIGGER");
            bool off = TopLevel(t, s.A, s.B, "DISABLE") >= 0;
            if (t[k + 1].Is("ALL")) Scalar("UPDATE main.__procs SET disabled = @d WHERE kind = 'TR'", ("@d", off ? 1 : 0));
            else foreach (var (x, _) in SplitCommas(t, k + 1, s.B)) Scalar("UPDATE main.__procs SET disabled = @d WHERE name = @n", ("@d", off ? 1 : 0), ("@n", t[x].Last));
            return Flow.Normal;
        }
        // Only UPDATE is turned onto a view's base table. An INSERT or DELETE on a view goes to
        // SQLite as written, and SQLite refuses to change a view, whereas SQL Server writes
        // through a view to its one base table.
        if (s.Kind == "update" && ViewUpdate(s) is Stmt bs) return RunStmt(bs, o);
        if (s.Kind == "insert") trgIdentity = null;
        // MERGE fires no triggers here, since only INSERT, UPDATE and DELETE look for them. SQL
        // Server fires the table's triggers for the actions a MERGE takes.
        var trg = s.Kind is "insert" or "update" or "delete" ? Triggers(s) : null;
        if (trg == null || trg.Count == 0) { Sql(s, o); return Flow.Normal; }
        WithTriggers(s, o, trg);
        return Flow.Normal;
    }

    // UPDATE of a view changes its base table, as SQL Server does where the view's columns named come from one table: the statement
    // is run on that table with each view column named by its origin (4405 where they come from several).
    Stmt ViewUpdate(Stmt s)
    {
        var t = s.T; string v = t[s.A + 1].Last;
        if (t[s.A + 1].Is("TOP") || Scalar("SELECT name FROM sqlite_master WHERE type = 'view' AND name = @n COLLATE NOCASE", ("@n", v)) == null) return null;
        var map = new Dictionary<string, (string tab, string col)>(StringComparer.OrdinalIgnoreCase);
        using (var c = cn.CreateCommand())
        {
            c.CommandText = $"SELECT * FROM {Translator.Quote(v)} WHERE 0";
            using var r = c.ExecuteReader();
            foreach (System.Data.DataRow d in r.GetSchemaTable().Rows) if (d["BaseTableName"] is string bt && bt != "") map[(string)d["ColumnName"]] = (bt, (string)d["BaseColumnName"]);
        }
        var nt = new List<Tok>(t); string table = null;
        for (int k = s.A + 2; k < s.B; k++)
        {
            var x = t[k]; string n = x.K is K.Word or K.QId ? x.V : x.K == K.Name && x.Parts.Count == 2 && x.Parts[0].V.Equals(v, StringComparison.OrdinalIgnoreCase) ? x.Last : null;
            if (n == null || !map.TryGetValue(n, out var m) || (k + 1 < s.B && t[k + 1].IsOp("("))) continue;
            if (table != null && !table.Equals(m.tab, StringComparison.OrdinalIgnoreCase)) throw new SqlError(4405, $"View or function '{v}' is not updatable because the modification affects multiple base tables.");
            table = m.tab; nt[k] = new Tok { K = K.QId, V = m.col, Line = x.Line };
        }
        if (table == null) return null;
        nt[s.A + 1] = new Tok { K = K.QId, V = table, Line = t[s.A + 1].Line };
        return new Stmt { Kind = s.Kind, A = s.A, B = s.B, T = nt };
    }

    // ---- AFTER triggers: the statement's rows are caught by SQLite row triggers into inserted / deleted, then the T-SQL trigger bodies run ----
    List<Routine> Triggers(Stmt s)
    {
        var t = s.T; int i = s.A + 1;
        if (t[i].Is("INTO") || t[i].Is("FROM") || t[i].Is("TOP")) i++;
        string x = t[i].Last;
        string table = Scalar("SELECT name FROM sqlite_master WHERE type = 'table' AND name = @n COLLATE NOCASE", ("@n", x)) as string;
        if (table == null)
        {
            int from = TopLevel(t, i + 1, s.B, "FROM");
            for (int k = from + 1; from > 0 && k + 1 < s.B; k++)
                if ((t[k + 1].V.Equals(x, StringComparison.OrdinalIgnoreCase) || (t[k + 1].Is("AS") && t[k + 2].V.Equals(x, StringComparison.OrdinalIgnoreCase))) && t[k].K is K.Name or K.Word or K.QId) { table = t[k].Last; break; }
        }
        if (table == null) return null;
        string ev = s.Kind.ToUpperInvariant();
        var names = new List<string>();
        using (var c = cn.CreateCommand())
        {
            c.CommandText = "SELECT name FROM main.__procs WHERE kind = 'TR' AND disabled = 0";
            using var r = c.ExecuteReader(); while (r.Read()) names.Add(r.GetString(0));
        }
        // INSTEAD OF triggers are stored but never run, so the statement changes the table itself.
        // SQL Server runs such a trigger in place of the statement.
        var list = names.Select(GetRoutine).Where(r => r != null && !r.Instead && r.Table.Equals(table, StringComparison.OrdinalIgnoreCase) && r.Events.Contains(ev)).ToList();
        if (list.Count > 0) trgTable = table;
        return list;
    }
    string trgTable; HashSet<string> updatedCols;

    void WithTriggers(Stmt s, Output o, List<Routine> trg)
    {
        string tq = Translator.Quote(trgTable);
        var cols = new List<string>();
        using (var c = cn.CreateCommand()) { c.CommandText = "SELECT name FROM pragma_table_info(@t)"; c.Parameters.AddWithValue("@t", trgTable); using var r = c.ExecuteReader(); while (r.Read()) cols.Add(Translator.Quote(r.GetString(0))); }
        string ev = s.Kind.ToUpperInvariant();
        var keepUpd = updatedCols;
        updatedCols = ev == "UPDATE" ? SplitCommas(s.T, TopLevel(s.T, s.A, s.B, "SET") + 1, TopLevel(s.T, s.A, s.B, "FROM") is int f && f > 0 ? f : TopLevel(s.T, s.A, s.B, "WHERE") is int w && w > 0 ? w : s.B).Select(p => s.T[p.a].Last).ToHashSet(StringComparer.OrdinalIgnoreCase) : null;
        bool own = tranCount == 0;
        if (own) Begin();
        foreach (var n in new[] { "inserted", "deleted" }) { Exec($"DROP TABLE IF EXISTS temp.{n}"); Exec($"CREATE TEMP TABLE {n} AS SELECT *, 0 AS __rid FROM {tq} WHERE 0"); }
        string Row(string w) => string.Join(", ", cols.Select(c => w + "." + c)) + $", {w}.rowid";
        if (ev != "DELETE") Exec($"CREATE TEMP TRIGGER __ti AFTER {ev} ON main.{tq} BEGIN INSERT INTO inserted VALUES ({Row("NEW")}); END");
        if (ev != "INSERT") Exec($"CREATE TEMP TRIGGER __td AFTER {ev} ON main.{tq} BEGIN INSERT INTO deleted VALUES ({Row("OLD")}); END");
        try { Sql(s, o); }
        finally { Exec("DROP TRIGGER IF EXISTS temp.__ti"); Exec("DROP TRIGGER IF EXISTS temp.__td"); }
        long lastId = SQLitePCL.raw.sqlite3_last_insert_rowid(cn.Handle);
        // a row changed twice by one statement (date columns are normalised by a second update) counts once
        foreach (var (n, agg) in new[] { ("inserted", "MAX"), ("deleted", "MIN") })
        {
            Exec($"DELETE FROM temp.{n} WHERE rowid NOT IN (SELECT {agg}(rowid) FROM temp.{n} GROUP BY __rid)");
            Exec($"ALTER TABLE temp.{n} DROP COLUMN __rid");
        }
        try
        {
            foreach (var r in trg)
            {
                var keep = frame; frame = new Frame { Proc = r.Name }; long rc = rowCount;
                try { RunStmts(r.Body, o); } finally { frame = keep; rowCount = rc; }
                if (tranCount == 0) throw new SqlError(3609, "The transaction ended in the trigger. The batch has been aborted.");
            }
        }
        catch { if (own && tranCount > 0) Rollback(); throw; }
        finally { updatedCols = keepUpd; foreach (var n in new[] { "inserted", "deleted" }) Exec($"DROP TABLE IF EXISTS temp.{n}"); trgIdentity = lastId; }
        if (own && tranCount > 0) Commit();
    }

    bool Cond(Stmt s)
    {
        var q = new Translated();
        var e = tr.Expr(s.T, s.CondA, s.CondB, q);
        var r = Row($"SELECT CASE WHEN {e} THEN 1 ELSE 0 END", q);
        return r[0] is long l && l == 1;
    }

    object Eval(List<Tok> t, int a, int b)
    {
        if (b == a + 1)
        {
            var x = t[a];
            if (x.K == K.Str) return x.V;
            // A lone literal with a point or exponent becomes a double here, so 0.1 carries binary
            // rounding. SQL Server types 1.5 as the exact decimal(2,1) and only a literal with an
            // exponent as float.
            if (x.K == K.Num) return x.V.Contains('.') || x.V.Contains('e') || x.V.Contains('E') ? double.Parse(x.V, System.Globalization.CultureInfo.InvariantCulture) : (object)long.Parse(x.V);
            if (x.Is("NULL")) return null;
            if (x.K == K.Var && !x.V.StartsWith("@@") && frame.Vars.TryGetValue(x.V, out var v)) return v;
        }
        if (b == a + 2 && t[a].IsOp("-") && t[a + 1].K == K.Num) return Conv.Cast("float", Eval(t, a + 1, b)) is double d ? (t[a + 1].V.Contains('.') ? -d : (object)(long)-d) : null;
        var q = new Translated();
        var e = tr.Expr(t, a, b, q);
        return Row("SELECT " + e, q)[0];
    }

    void Assign(string v, object val)
    {
        if (!frame.Vars.ContainsKey(v)) throw new SqlError(137, $"Must declare the scalar variable \"{v}\".");
        frame.Vars[v] = frame.Types.TryGetValue(v, out var ty) && ty != null ? Conv.Cast(ty, val) : val;
    }

    static List<(int a, int b)> SplitCommas(List<Tok> t, int a, int b)
    {
        var r = new List<(int, int)>(); int depth = 0, st = a, cd = 0;
        for (int i = a; i < b; i++)
        {
            if (t[i].IsOp("(")) depth++; else if (t[i].IsOp(")")) depth--;
            else if (t[i].Is("CASE")) cd++; else if (t[i].Is("END")) cd--;
            else if (t[i].IsOp(",") && depth == 0 && cd == 0) { r.Add((st, i)); st = i + 1; }
        }
        if (b > st) r.Add((st, b));
        return r;
    }

    static int TypeEnd(List<Tok> t, int i, int b)
    {
        i++;
        if (i < b && t[i].IsOp("(")) { int d = 0; do { if (t[i].IsOp("(")) d++; else if (t[i].IsOp(")")) d--; i++; } while (d > 0 && i < b); }
        return i;
    }
    static string TypeStr(List<Tok> t, int a, int b) => string.Concat(t.Skip(a).Take(b - a).Select(x => x.Is("max") ? "-1" : x.V));

    void Declare(List<Tok> t, int a, int b)
    {
        foreach (var (x, y) in SplitCommas(t, a, b))
        {
            string v = t[x].V; int i = x + 1;
            if (i < y && t[i].Is("AS")) i++;
            if (i < y && t[i].Is("CURSOR"))
            {
                int f = i; while (f < y && !t[f].Is("FOR")) f++;
                frame.Cursors[v] = (null, 0, f + 1, b, t); return;
            }
            if (i < y && t[i].Is("TABLE"))
            {
                // A second DECLARE of the same name in one batch passes without error: a table
                // variable keeps its first table, and a scalar keeps its value unless it has an
                // initializer. SQL Server rejects a name declared twice in a batch with error 134.
                if (frame.TableVars.ContainsKey(v)) continue;
                string name = v + "_" + (++tempSeq);
                frame.TableVars[v] = name;
                Exec($"CREATE TEMP TABLE {Translator.Quote(name)} {TableBody(t, i + 1, y)}");
                continue;
            }
            int te = TypeEnd(t, i, y);
            frame.Types[v] = TypeStr(t, i, te);
            if (!frame.Vars.ContainsKey(v)) frame.Vars[v] = null;
            if (te < y && t[te].IsOp("=")) Assign(v, Eval(t, te + 1, y));
        }
    }

    void Set(List<Tok> t, int a, int b)
    {
        if (t[a].K != K.Var)
        {
            // Of the SET options only NOCOUNT and XACT_ABORT change anything. Others such as
            // DATEFIRST, LANGUAGE, IDENTITY_INSERT or TRANSACTION ISOLATION LEVEL are accepted and
            // ignored, where SQL Server applies them.
            if (t[a].Is("NOCOUNT")) noCount = t[a + 1].Is("ON");
            if (t[a].Is("XACT_ABORT")) xactAbort = t[a + 1].Is("ON");
            return;
        }
        string v = t[a].V; string op = t[a + 1].V;
        var val = Eval(t, a + 2, b);
        if (op == "+=") val = Conv.Add(frame.Vars.GetValueOrDefault(v), val);
        else if (op == "-=") val = Conv.ToDouble(frame.Vars.GetValueOrDefault(v)) - Conv.ToDouble(val);
        Assign(v, val);
    }

    void Raise(Stmt s)
    {
        var t = s.T; int a = s.A + 1, b = s.B;
        if (a < b && t[a].IsOp("(")) { a++; int d = 1; int j = a; for (; j < b; j++) { if (t[j].IsOp("(")) d++; else if (t[j].IsOp(")") && --d == 0) break; } b = j; }
        var parts = SplitCommas(t, a, b);
        if (s.Kind == "throw")
        {
            if (parts.Count == 0) throw lastError ?? new SqlError(50000, "");
            throw new SqlError((int)Conv.ToLong(Eval(t, parts[0].a, parts[0].b)), Conv.ToStr(Eval(t, parts[1].a, parts[1].b)));
        }
        var msg = Eval(t, parts[0].a, parts[0].b);
        int sev = parts.Count > 1 ? (int)Conv.ToLong(Eval(t, parts[1].a, parts[1].b)) : 16;
        // A numeric message id gives the text "Error n" here, where SQL Server takes the message
        // for that number from sys.messages.
        string text = msg is long n ? $"Error {n}" : Conv.ToStr(msg) ?? "";
        var args = parts.Skip(3).Select(p => Eval(t, p.a, p.b)).ToList();
        int k = 0;
        // Each placeholder, with any flags, width or precision, is replaced by the argument's
        // plain text. So RAISERROR('%5d', 16, 1, 42) gives "42" here where SQL Server pads it to "
        // 42". The state argument, the third, is skipped.
        text = System.Text.RegularExpressions.Regex.Replace(text, @"%[-+ 0#]*\d*(?:\.\d+)?[dsiuxX]", m => k < args.Count ? Conv.ToStr(args[k++]) : m.Value);
        if (sev <= 10) { output.Info(text); return; }
        // Severities above 18 are sent as 18 and the connection stays open. In SQL Server a
        // severity of 20 or more ends the connection.
        throw new SqlError(msg is long nn ? (int)nn : 50000, text) { Severity = Math.Min(sev, 18), Proc = frame.Proc, Raised = true };
    }

    void Cursor(Stmt s)
    {
        var t = s.T; int i = s.A + 1;
        if (s.Kind == "fetch")
        {
            while (i < s.B && (t[i].Is("NEXT") || t[i].Is("FROM") || t[i].Is("GLOBAL"))) i++;
            // Only FETCH NEXT is understood: each fetch takes the next cached row. PRIOR, FIRST,
            // LAST, ABSOLUTE or RELATIVE is taken as the cursor's name, where SQL Server moves a
            // scroll cursor as asked.
            string name = t[i].V; var c = frame.Cursors[name];
            int into = i + 1; while (into < s.B && !t[into].Is("INTO")) into++;
            var vars = SplitCommas(t, into + 1, s.B).Select(p => t[p.a].V).ToList();
            if (c.rows == null || c.pos >= c.rows.Count) { fetchStatus = -1; return; }
            var row = c.rows[c.pos]; frame.Cursors[name] = (c.rows, c.pos + 1, c.a, c.b, c.t);
            for (int k = 0; k < vars.Count && k < row.Length; k++) Assign(vars[k], row[k]);
            fetchStatus = 0; return;
        }
        if (t[i].Is("GLOBAL")) i++;
        string n = t[i].V;
        if (!frame.Cursors.TryGetValue(n, out var cur)) throw new SqlError(16916, $"A cursor with the name '{n}' does not exist.");
        if (s.Kind == "open")
        {
            var q = tr.Query(cur.t, cur.a, cur.b);
            // OPEN reads all of the query's rows at once, so changes made to the tables after OPEN
            // are never fetched. A SQL Server cursor not declared STATIC or INSENSITIVE sees them.
            frame.Cursors[n] = (Run(q.Sql, q).Rows, 0, cur.a, cur.b, cur.t);
        }
        else if (s.Kind == "close") frame.Cursors[n] = (null, 0, cur.a, cur.b, cur.t);
        else frame.Cursors.Remove(n);
    }

    // BACKUP DATABASE x TO DISK = 'f' copies the database file; RESTORE DATABASE x FROM DISK = 'f' puts a copy back.
    void Backup(Stmt s)
    {
        var t = s.T;
        string db = Translator.NameText(t[s.A + 2]);
        int i = s.A; while (i < s.B && t[i].K != K.Str) i++;
        if (i >= s.B) return;
        string path = t[i].V.Replace('\\', '/');
        if (t[s.A].Is("RESTORE"))
        {
            if (db.Equals(DbName, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3101, "Exclusive access could not be obtained because the database is in use.");
            if (!File.Exists(path)) throw new SqlError(3201, $"Cannot open backup device '{path}'.");
            File.Copy(path, FileOf(db), true); return;
        }
        if (File.Exists(path)) File.Delete(path);
        var schema = AttachDb(db) is string n ? Translator.Quote(n) + " " : "";
        Scalar($"VACUUM {schema}INTO @p", ("@p", path));
    }

    // sp_detach_db sets a database file aside; sp_attach_db brings it back (or makes the database new).
    void AttachDetach(bool attach, string db)
    {
        string f = FileOf(db), aside = f + ".detached";
        if (!attach) { if (attached.Remove(db)) Exec($"DETACH DATABASE {Translator.Quote(db)}"); if (File.Exists(f)) File.Move(f, aside, true); return; }
        if (File.Exists(f)) throw new SqlError(1801, $"Database '{db}' already exists. Choose a different database name.");
        if (File.Exists(aside)) File.Move(aside, f); else new Engine(db, User).Close();
    }

    public void Databases()
    {
        Exec("CREATE TEMP TABLE IF NOT EXISTS \"sys_databases\" (name TEXT COLLATE TSQL, database_id int)");
        Exec("DELETE FROM temp.\"sys_databases\"");
        int id = 1;
        foreach (var f in Directory.GetFiles(Program.DataDir, "*.db").OrderBy(x => x))
            Scalar("INSERT INTO temp.\"sys_databases\" VALUES (@n, @i)", ("@n", Path.GetFileNameWithoutExtension(f)), ("@i", id++));
    }

    // ---- EXEC ----
    void Execute(List<Tok> t, int a, int b, Output o)
    {
        string retVar = null;
        if (a + 1 < b && t[a].K == K.Var && t[a + 1].IsOp("=")) { retVar = t[a].V; a += 2; }
        if (t[a].IsOp("("))
        {
            RunDynamic(Conv.ToStr(Eval(t, a, b)), o); return;
        }
        string name = t[a].K == K.Var ? Conv.ToStr(Eval(t, a, a + 1)) : t[a].Last;
        if (t[a].K == K.Var) name = StripName(name);
        var args = new List<(string name, object value, bool output)>();
        var outVars = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        int pos = 0;
        foreach (var (x, y0) in SplitCommas(t, a + 1, b))
        {
            int y = y0; bool isOut = false;
            if (y - 1 > x && (t[y - 1].Is("OUTPUT") || t[y - 1].Is("OUT"))) { isOut = true; y--; }
            string pn = "";
            int ex = x;
            if (t[x].K == K.Var && x + 1 < y && t[x + 1].IsOp("=")) { pn = t[x].V; ex = x + 2; }
            object val = t[ex].Is("DEFAULT") && ex + 1 == y ? Default : Eval(t, ex, y);
            string key = pn != "" ? pn : "#" + pos;
            if (isOut && t[ex].K == K.Var) outVars[key] = t[ex].V;
            args.Add((pn, val, isOut)); pos++;
        }
        if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
        {
            var f = new Frame();
            var dn = Typed(f, args.Count > 1 ? Conv.ToStr(args[1].value) : null);
            for (int i = 2; i < args.Count; i++) f.Vars[args[i].name != "" ? args[i].name : i - 2 < dn.Count ? dn[i - 2] : "@P" + (i - 1)] = args[i].value;
            var keep = frame; RunBatchCore(Conv.ToStr(args[0].value) ?? "", f, o); frame = keep;
            foreach (var kv in outVars) if (f.Vars.TryGetValue(kv.Key, out var ov)) Assign(kv.Value, ov);
            return;
        }
        if (name.Equals("sp_attach_db", StringComparison.OrdinalIgnoreCase) || name.Equals("sp_detach_db", StringComparison.OrdinalIgnoreCase)) { AttachDetach(name.Equals("sp_attach_db", StringComparison.OrdinalIgnoreCase), Conv.ToStr(args[0].value)); return; }
        // These security and extended-property procedures return at once and change nothing. SQL
        // Server adds or drops the user, login, role member or property.
        if (name.ToLowerInvariant() is "sp_addextendedproperty" or "sp_adduser" or "sp_dropuser" or "sp_addsrvrolemember" or "sp_addrolemember" or "sp_addlogin" or "sp_droplogin" or "sp_password" or "sp_grantdbaccess" or "sp_revokedbaccess" or "sp_change_users_login" or "sp_defaultdb" or "sp_droprolemember") return;
        var outs = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        int st = CallProc(name, args, outs, o);
        for (int i = 0; i < args.Count; i++)
        {
            string key = args[i].name != "" ? args[i].name : "#" + i;
            if (outVars.TryGetValue(key, out var target) && outs.TryGetValue(key, out var v)) Assign(target, v);
        }
        if (retVar != null) Assign(retVar, (long)st);
    }

    static readonly object Default = new();

    void RunDynamic(string sql, Output o)
    {
        var keep = frame;
        // The caller's table variables are handed to the dynamic batch, so EXEC('...') can use
        // them here. In SQL Server a caller's table variable is out of scope inside dynamic SQL.
        var f = new Frame(); foreach (var tv in keep.TableVars) f.TableVars[tv.Key] = tv.Value;
        try { RunBatchCore(sql, f, o); } finally { frame = keep; }
    }

    Frame NewFrame(Routine r, List<(object value, bool named)> positional, Dictionary<string, object> named)
    {
        var f = new Frame { Proc = r.Name };
        for (int i = 0; i < r.Params.Count; i++)
        {
            var p = r.Params[i];
            object v = Default;
            if (named != null && named.TryGetValue(p.name, out var nv)) v = nv;
            else if (i < positional.Count) v = positional[i].value;
            if (v == Default)
            {
                if (p.def == null) throw new SqlError(201, $"Procedure or function '{r.Name}' expects parameter '{p.name}', which was not supplied.") { Proc = r.Name };
                var keep = frame; frame = f; v = Eval(p.def, 0, p.def.Count); frame = keep;
            }
            f.Types[p.name] = p.type;
            f.Vars[p.name] = v == null ? null : Conv.Cast(p.type, v);
        }
        return f;
    }

    int CallProc(string name, List<(string name, object value, bool output)> args, Dictionary<string, object> outs, Output o, Dictionary<string, string> tvps = null)
    {
        var r = GetRoutine(name);
        if (r == null || r.Kind != "P") throw new SqlError(2812, $"Could not find stored procedure '{name}'.");
        var named = args.Where(a => a.name != "").ToDictionary(a => a.name, a => a.value, StringComparer.OrdinalIgnoreCase);
        var f = NewFrame(r, args.Where(a => a.name == "").Select(a => (a.value, false)).ToList(), named);
        if (tvps != null) foreach (var tv in tvps) f.TableVars[tv.Key] = tv.Value;
        var keep = frame; bool keepNc = noCount; frame = f; o.Depth++;
        try
        {
            RunStmts(r.Body, o);
        }
        catch (SqlError e) { if (e.Proc == "") e.Proc = r.Name; throw; }
        finally
        {
            o.Depth--; frame = keep; noCount = keepNc;
            foreach (var tv in f.TableVars.Values) f.Temps.Add(tv);
            DropTemps(f);
        }
        for (int i = 0; i < args.Count; i++)
        {
            if (!args[i].output) continue;
            string pn = args[i].name != "" ? args[i].name : i < r.Params.Count ? r.Params[i].name : null;
            if (pn != null && f.Vars.TryGetValue(pn, out var v)) outs[args[i].name != "" ? args[i].name : "#" + i] = v;
        }
        return f.Ret == null ? 0 : (int)Conv.ToLong(f.Ret);
    }

    // A scalar user function called from SQLite.
    object CallFunction(string name, object[] args)
    {
        var r = GetRoutine(name);
        if (r == null || r.Kind != "FN") throw new SqlError(4121, $"Cannot find either column \"dbo\" or the user-defined function \"dbo.{name}\".");
        var f = NewFrame(r, args.Select(a => (a, false)).ToList(), null);
        var keep = frame; frame = f;
        try { RunStmts(r.Body, new Output(new TdsWriter(), null)); }
        finally { frame = keep; foreach (var tv in f.TableVars.Values) f.Temps.Add(tv); DropTemps(f); }
        return f.Ret == null ? null : Conv.Cast(r.RetType, f.Ret);
    }

    // ---- CREATE PROCEDURE / FUNCTION / VIEW ----
    Routine ParseRoutine(List<Tok> t)
    {
        var r = new Routine { T = t };
        int i = 0;
        while (t[i].Is("CREATE") || t[i].Is("ALTER") || t[i].Is("OR")) i++;
        string what = t[i++].V.ToUpperInvariant();
        r.Name = t[i++].Last;
        if (what == "TRIGGER")
        {
            r.Kind = "TR"; r.Table = t[i + 1].Last; i += 2;
            if (t[i].Is("INSTEAD")) { r.Instead = true; i += 2; } else i++;
            while (!t[i].Is("AS")) { if (t[i].K == K.Word) r.Events.Add(t[i].V); i++; }
            r.Body = new Parser(t) { P = i + 1 }.Block(false);
            return r;
        }
        if (what is "PROC" or "PROCEDURE")
        {
            int e = i; int d = 0;
            while (e < t.Count && !(d == 0 && (t[e].Is("AS") || t[e].Is("WITH")))) { if (t[e].IsOp("(")) d++; else if (t[e].IsOp(")")) d--; e++; }
            int pa = i, pb = e;
            if (pb > pa && t[pa].IsOp("(") && t[pb - 1].IsOp(")")) { pa++; pb--; }
            Params(r, t, pa, pb);
            while (e < t.Count && !t[e].Is("AS")) e++;
            r.Body = new Parser(t) { P = e + 1 }.Block(false);
            return r;
        }
        int close = i; { int d = 0; do { if (t[close].IsOp("(")) d++; else if (t[close].IsOp(")")) d--; close++; } while (d > 0); }
        Params(r, t, i + 1, close - 1);
        i = close + 1;
        if (t[i].K == K.Var && t[i + 1].Is("TABLE"))
        {
            r.Kind = "TF"; r.TableVar = t[i].V; r.ColsA = i + 2;
            int d = 0, j = i + 2; do { if (t[j].IsOp("(")) d++; else if (t[j].IsOp(")")) d--; j++; } while (d > 0);
            r.ColsB = j; i = j;
        }
        else if (t[i].Is("TABLE")) { r.Kind = "IF"; i++; }
        else { r.Kind = "FN"; int te = TypeEnd(t, i, t.Count); r.RetType = TypeStr(t, i, te); i = te; }
        if (t[i].Is("WITH")) { i++; while (i < t.Count && !t[i].Is("AS") && !t[i].Is("BEGIN") && !t[i].Is("RETURN")) i++; }
        if (t[i].Is("AS")) i++;
        if (r.Kind == "IF")
        {
            if (t[i].Is("RETURN")) i++;
            int b = t.Count; while (b > i && t[b - 1].IsOp(";")) b--;
            if (t[i].IsOp("(") && t[b - 1].IsOp(")")) { i++; b--; }
            r.SelA = i; r.SelB = b; return r;
        }
        r.Body = new Parser(t) { P = i }.Block(false);
        return r;
    }

    static void Params(Routine r, List<Tok> t, int a, int b)
    {
        foreach (var (x, y) in SplitCommas(t, a, b))
        {
            if (t[x].K != K.Var) continue;
            int i = x + 1; if (t[i].Is("AS")) i++;
            int te = TypeEnd(t, i, y);
            var type = TypeStr(t, i, te);
            List<Tok> def = null; bool output = false;
            for (int j = te; j < y; j++)
            {
                if (t[j].IsOp("=")) { int k = j + 1; int e = k; while (e < y && !t[e].Is("OUTPUT") && !t[e].Is("OUT") && !t[e].Is("READONLY")) e++; def = t.GetRange(k, e - k); j = e - 1; }
                else if (t[j].Is("OUTPUT") || t[j].Is("OUT")) output = true;
            }
            r.Params.Add((t[x].V, type, def, output));
        }
    }

    // sys.objects' create/modify dates and sys.sql_modules' text (an ALTER is kept as the CREATE it leaves behind).
    void Stamp(string name, List<Tok> t, Stmt s)
    {
        var def = string.Join(" ", t.Skip(s.A).Take(s.B - s.A).Select(x => x.ToString()));
        if (t[s.A].Is("ALTER")) def = "CREATE" + def[5..];
        Scalar("INSERT INTO main.__objdates VALUES (@n, @d, @d, @t) ON CONFLICT(name) DO UPDATE SET modified = @d, definition = @t", ("@n", name), ("@d", Conv.DateStr(DateTime.Now)), ("@t", def));
    }

    void CreateRoutine(Stmt s)
    {
        var t = s.T; int i = s.A;
        bool alter = t[i].Is("ALTER") || (t[i + 1].Is("OR") && t[i + 2].Is("ALTER"));
        while (t[i].Is("CREATE") || t[i].Is("ALTER") || t[i].Is("OR")) i++;
        string what = t[i].V.ToUpperInvariant(); string name = t[i + 1].Last;
        if (what == "VIEW")
        {
            int j = i + 2; while (!t[j].Is("AS")) j++;
            var q = tr.Query(t, j + 1, s.B);
            if (alter) Exec($"DROP VIEW IF EXISTS {Translator.Quote(name)}");
            Run($"CREATE VIEW {Translator.Quote(name)} AS {q.Sql}", q);
            Stamp(name, t, s);
            Scalar("DELETE FROM main.__viewtypes WHERE view = @v", ("@v", name));
            if (!q.Star && q.Hints.Count > 0)
            {
                var cols = Run($"SELECT * FROM {Translator.Quote(name)} LIMIT 0", new Translated()).Names;
                foreach (var (ix, ty) in q.Hints) if (ix < cols.Count) Scalar("INSERT INTO main.__viewtypes VALUES (@v, @c, @t)", ("@v", name), ("@c", cols[ix]), ("@t", ty));
            }
            return;
        }
        var body = string.Join(" ", t.Skip(s.A).Take(s.B - s.A).Select(x => x.ToString()));
        var kind = what.StartsWith("PROC") ? "P" : what == "TRIGGER" ? "TR" : ParseRoutine(Lexer.Lex(body)).Kind;
        if (!alter && RoutineKind(name) != null) throw new SqlError(2714, $"There is already an object named '{name}' in the database.");
        Scalar("INSERT OR REPLACE INTO main.__procs (name, kind, body) VALUES (@n, @k, @b)", ("@n", name), ("@k", kind), ("@b", body));
        Scalar("DELETE FROM main.__params WHERE routine = @n", ("@n", name));
        Stamp(name, t, s);
        if (kind != "TR")
        {
            var ps = ParseRoutine(Lexer.Lex(body)).Params;
            for (int k = 0; k < ps.Count; k++)
                Scalar("INSERT INTO main.__params VALUES (@r, @n, @o, @t, @x)", ("@r", name), ("@n", ps[k].name), ("@o", k + 1), ("@t", ps[k].type.Split('(')[0].Trim().ToLowerInvariant()), ("@x", ps[k].output ? 1 : 0));
        }
    }

    // CREATE TABLE column list in SQLite's terms: IDENTITY becomes INTEGER PRIMARY KEY AUTOINCREMENT, text compares as SQL Server does.
    string TableBody(List<Tok> t, int a, int b)
    {
        if (t[a].IsOp("(")) { a++; int d = 1, j = a; for (; j < b; j++) { if (t[j].IsOp("(")) d++; else if (t[j].IsOp(")") && --d == 0) break; } b = j; }
        var items = SplitCommas(t, a, b);
        bool ident = items.Any(p => Enumerable.Range(p.a, p.b - p.a).Any(k => t[k].Is("IDENTITY")));
        var outCols = new List<string>();
        foreach (var (x, y) in items)
        {
            var parts = new List<string>();
            if (t[x].Is("CONSTRAINT") || t[x].Is("PRIMARY") || t[x].Is("UNIQUE") || t[x].Is("FOREIGN") || t[x].Is("CHECK") || t[x].Is("INDEX"))
            {
                int k = x; if (t[k].Is("CONSTRAINT")) k += 2;
                // CHECK constraints, both here and on single columns, and inline INDEX clauses are
                // left out of the SQLite table. Rows that break a CHECK are therefore stored,
                // where SQL Server rejects them with error 547.
                if (t[k].Is("CHECK") || t[k].Is("INDEX")) continue;
                bool pk = t[k].Is("PRIMARY");
                for (; k < y; k++)
                {
                    if (t[k].Is("CLUSTERED") || t[k].Is("NONCLUSTERED")) continue;
                    if (t[k].Is("WITH") || (t[k].Is("ON") && k + 1 < y && (t[k + 1].Is("PRIMARY") || t[k + 1].K == K.QId))) break;
                    if (pk && ident && t[k].Is("PRIMARY")) { parts.Add("UNIQUE"); k++; continue; }
                    parts.Add(t[k].K == K.QId ? Translator.Quote(t[k].V) : t[k].K == K.Name ? Translator.Quote(t[k].Last) : t[k].ToString());
                }
                outCols.Add(string.Join(" ", parts)); continue;
            }
            string col = Translator.Quote(t[x].K == K.Name ? t[x].Last : t[x].V);
            if (x + 1 < y && t[x + 1].Is("AS"))
            {
                outCols.Add($"{col} AS ({tr.Expr(t, x + 2, y, new Translated())})"); continue;
            }
            int te = TypeEnd(t, x + 1, y);
            string type = TypeStr(t, x + 1, te);
            bool isId = false;
            var rest = new List<string>();
            for (int k = te; k < y; k++)
            {
                var w = t[k];
                // The seed and increment of IDENTITY(seed, increment) are skipped, and SQLite's
                // AUTOINCREMENT numbers from 1 upward by 1. So IDENTITY(100, 10) gives 1, 2, 3
                // here where SQL Server gives 100, 110, 120.
                if (w.Is("IDENTITY")) { isId = true; if (k + 1 < y && t[k + 1].IsOp("(")) k = TypeEnd(t, k, y) - 1; continue; }
                if (w.Is("CONSTRAINT")) { k++; continue; }
                if (w.Is("CLUSTERED") || w.Is("NONCLUSTERED") || w.Is("ROWGUIDCOL") || w.Is("SPARSE")) continue;
                // A column's own COLLATE is dropped, and character columns all get the TSQL
                // collation, which is ordinal and case-insensitive. So a column declared
                // case-sensitive still treats 'a' and 'A' as equal, unlike in SQL Server.
                if (w.Is("COLLATE")) { k++; continue; }
                if (w.Is("PRIMARY")) { k++; if (!isId) rest.Add("PRIMARY KEY"); continue; }
                if (w.Is("CHECK")) { k = TypeEnd(t, k, y) - 1; continue; }
                if (w.Is("DEFAULT"))
                {
                    int e = k + 1;
                    if (t[e].IsOp("(")) e = Close(t, e);
                    else if (t[e].IsOp("-") || t[e].IsOp("+")) e += 2;
                    else { e++; if (e < y && t[e].IsOp("(")) e = Close(t, e); }
                    rest.Add($"DEFAULT ({tr.Expr(t, k + 1, e, new Translated())})"); k = e - 1; continue;
                }
                if (w.Is("REFERENCES")) { rest.Add("REFERENCES"); rest.Add(Translator.Quote(t[k + 1].Last)); k++; continue; }
                rest.Add(w.K == K.QId ? Translator.Quote(w.V) : w.ToString());
            }
            var (bn, _, _) = Conv.ParseType(type);
            if (isId) outCols.Add($"{col} INTEGER PRIMARY KEY AUTOINCREMENT {string.Join(" ", rest.Where(r => r != "NOT" && r != "NULL"))}");
            else outCols.Add($"{col} {type}{(Conv.IsCharType(bn) ? " COLLATE TSQL" : "")} {string.Join(" ", rest)}");
        }
        return "(" + string.Join(", ", outCols) + ")";
    }
    // Date columns keep one text form (as SQL Server converts on the way in), so they compare and sort as dates; '' given for an integer column is stored as 0, as SQL Server converts it.
    void ColumnTriggers(string table, bool temp)
    {
        var cols = new List<(string n, string ty)>();
        using (var c = cn.CreateCommand())
        {
            c.CommandText = $"SELECT name, type FROM pragma_table_info(@t{(temp ? ", 'temp'" : "")})"; c.Parameters.AddWithValue("@t", table);
            using var r = c.ExecuteReader(); while (r.Read()) cols.Add((r.GetString(0), r.GetString(1)));
        }
        foreach (var (n, ty) in cols)
        {
            var bn = Conv.ParseType(ty).name;
            if (bn is not ("datetime" or "smalldatetime" or "date" or "datetime2")) continue;
            string tq = Translator.Quote(table), cq = Translator.Quote(n), conv = $"tsql_convert('{bn}', NEW.{cq})";
            foreach (var ev in new[] { "INSERT", $"UPDATE OF {cq}" })
                Exec($"CREATE {(temp ? "TEMP " : "")}TRIGGER IF NOT EXISTS {Translator.Quote("__dt_" + table + "_" + n + "_" + ev[0])} AFTER {ev} ON {tq} FOR EACH ROW WHEN NEW.{cq} IS NOT NULL AND NEW.{cq} IS NOT {conv} BEGIN UPDATE {tq} SET {cq} = {conv} WHERE rowid = NEW.rowid; END");
        }
        var ints = cols.Where(c => c.ty.Contains("INT", StringComparison.OrdinalIgnoreCase)).Select(c => Translator.Quote(c.n)).ToList();
        if (ints.Count == 0) return;
        string tb = Translator.Quote(table), when = string.Join(" OR ", ints.Select(c => $"NEW.{c} = ''")), body = string.Concat(ints.Select(c => $"UPDATE {tb} SET {c} = 0 WHERE rowid = NEW.rowid AND {c} = ''; "));
        foreach (var ev in new[] { "INSERT", $"UPDATE OF {string.Join(", ", ints)}" })
        {
            string tn = Translator.Quote("__int_" + table + "_" + ev[0]);
            Exec($"DROP TRIGGER IF EXISTS {tn}");
            Exec($"CREATE {(temp ? "TEMP " : "")}TRIGGER {tn} AFTER {ev} ON {tb} FOR EACH ROW WHEN {when} BEGIN {body}END");
        }
    }

    static int Close(List<Tok> t, int open) { int d = 0, j = open; do { if (t[j].IsOp("(")) d++; else if (t[j].IsOp(")")) d--; j++; } while (d > 0 && j < t.Count); return j; }

    // ---- plain statements: DDL and queries ----
    void Sql(Stmt s, Output o)
    {
        var t = s.T; int a = s.A, b = s.B;
        var first = t[a];
        if (t[a + 1].Is("DATABASE") && !first.Is("ALTER"))
        {
            string db = Translator.NameText(t[a + 2]), f = FileOf(db);
            if (first.Is("CREATE"))
            {
                if (File.Exists(f)) throw new SqlError(1801, $"Database '{db}' already exists. Choose a different database name.");
                using var c = new SqliteConnection($"Data Source={f}"); c.Open();
                using var k = c.CreateCommand(); k.CommandText = "CREATE TABLE __procs (name TEXT PRIMARY KEY COLLATE NOCASE, kind TEXT, body TEXT, disabled INTEGER DEFAULT 0)"; k.ExecuteNonQuery();
            }
            else if (first.Is("DROP"))
            {
                if (db.Equals(DbName, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, $"Cannot drop database \"{db}\" because it is currently in use.");
                if (attached.Remove(db)) Exec($"DETACH DATABASE {Translator.Quote(db)}");
                if (!File.Exists(f)) throw new SqlError(3701, $"Cannot drop the database '{db}', because it does not exist or you do not have permission.");
                SqliteConnection.ClearAllPools(); File.Delete(f);
            }
            return;
        }
        if (first.Is("ALTER") && t[a + 1].Is("DATABASE"))
        {
            // A filegroup added is kept in the catalogue (sys.filegroups); other database options change nothing here.
            if (a + 5 < b && t[a + 3].Is("ADD") && t[a + 4].Is("FILEGROUP"))
            {
                string m = AttachDb(Translator.NameText(t[a + 2])) ?? "main", fg = t[a + 5].Last;
                if (Scalar($"SELECT 1 FROM {m}.__dataspaces WHERE name = @n", ("@n", fg)) != null) throw new SqlError(1828, $"The logical file name \"{fg}\" is already in use. Choose a different name.");
                Scalar($"INSERT INTO {m}.__dataspaces (name, type) VALUES (@n, 'FG')", ("@n", fg));
            }
            return;
        }
        // A partition function (its boundaries give fanout partitions) and a scheme that places them on filegroups are kept in the catalogue.
        if (first.Is("CREATE") && t[a + 1].Is("PARTITION"))
        {
            string nm = t[a + 3].Last;
            if (Scalar("SELECT 1 FROM main.__partfuncs WHERE name = @n UNION ALL SELECT 1 FROM main.__dataspaces WHERE name = @n", ("@n", nm)) != null) throw new SqlError(2714, $"There is already an object named '{nm}' in the database.");
            int k = a + 4; while (k < b && !t[k].Is("VALUES") && !t[k].Is("TO") && !t[k].Is("PARTITION")) k++;
            if (t[a + 2].Is("FUNCTION"))
            {
                int right = Enumerable.Range(a + 4, k - a - 4).Any(i => t[i].Is("RANGE") && t[i + 1].Is("RIGHT")) ? 1 : 0;
                Scalar("INSERT INTO main.__partfuncs (name, on_right, fanout) VALUES (@n, @r, @f)", ("@n", nm), ("@r", right), ("@f", SplitCommas(t, k + 2, Close(t, k + 1) - 1).Count + 1));
                return;
            }
            string fn = t[k + 1].Last; int e = k + 2; while (e < b && !t[e].Is("TO")) e++;
            bool all = t[e - 1].Is("ALL");
            var fgs = SplitCommas(t, e + 2, Close(t, e + 1) - 1).Select(x => t[x.a].Last).ToList();
            if (Scalar("SELECT fanout FROM main.__partfuncs WHERE name = @n", ("@n", fn)) is not long fanout) throw new SqlError(208, $"Invalid object name '{fn}'.");
            foreach (var g in fgs)
                if (Scalar("SELECT 1 FROM main.__dataspaces WHERE name = @n AND type = 'FG'", ("@n", g)) == null) throw new SqlError(1921, $"Invalid filegroup '{g}' specified.");
            if (!all && fgs.Count < fanout) throw new SqlError(7707, $"The associated partition function '{fn}' generates more partitions than there are file groups mentioned in the scheme '{nm}'.");
            Scalar("INSERT INTO main.__dataspaces (name, type, func) VALUES (@n, 'PS', @f)", ("@n", nm), ("@f", fn));
            return;
        }
        // A SQL login is kept in master with its password (the TDS login checks it); users, roles and schemas are not kept.
        if ((first.Is("CREATE") || first.Is("DROP")) && t[a + 1].Is("LOGIN"))
        {
            string login = Translator.NameText(t[a + 2]), m = AttachDb("master") ?? "main";
            if (first.Is("DROP")) { Scalar($"DELETE FROM {m}.__logins WHERE name = @n", ("@n", login)); return; }
            if (Scalar($"SELECT 1 FROM {m}.__logins WHERE name = @n", ("@n", login)) != null) throw new SqlError(15025, $"The server principal '{login}' already exists.");
            int pw = a + 3; while (pw < b && !t[pw].Is("PASSWORD")) pw++;
            Scalar($"INSERT INTO {m}.__logins (name, password) VALUES (@n, @p)", ("@n", login), ("@p", pw + 2 < b ? t[pw + 2].V : ""));
            return;
        }
        if ((first.Is("CREATE") || first.Is("ALTER") || first.Is("DROP")) && (t[a + 1].Is("LOGIN") || t[a + 1].Is("USER") || t[a + 1].Is("ROLE") || t[a + 1].Is("SCHEMA"))) return;
        if (first.Is("CREATE") && (t[a + 1].Is("TABLE")))
        {
            var nm = t[a + 2].Last;
            bool temp = nm.StartsWith("#");
            Exec($"CREATE {(temp ? "TEMP " : "")}TABLE {Translator.Quote(nm)} {TableBody(t, a + 3, b)}");
            ColumnTriggers(nm, temp);
            if (temp && frame.Proc != "") frame.Temps.Add(nm);
            return;
        }
        if (first.Is("CREATE") && (t[a + 1].Is("INDEX") || t[a + 1].Is("UNIQUE") || t[a + 1].Is("CLUSTERED") || t[a + 1].Is("NONCLUSTERED")))
        {
            var parts = new List<string>(); int k = a;
            for (; k < b; k++)
            {
                if (t[k].Is("CLUSTERED") || t[k].Is("NONCLUSTERED")) continue;
                if (t[k].Is("INCLUDE") || t[k].Is("WITH") || (t[k].Is("ON") && parts.Contains(")"))) break;
                parts.Add(t[k].K == K.QId ? Translator.Quote(t[k].V) : t[k].K == K.Name ? Translator.Quote(t[k].Last) : t[k].ToString());
            }
            int ix = parts.FindIndex(p => p.Equals("INDEX", StringComparison.OrdinalIgnoreCase));
            if (ix > 0) parts.Insert(ix + 1, "IF NOT EXISTS");
            Exec(string.Join(" ", parts));
            return;
        }
        if (first.Is("DROP"))
        {
            string what = t[a + 1].V.ToUpperInvariant();
            int k = a + 2; bool ifExists = false;
            if (t[k].Is("IF")) { ifExists = true; k += 2; }
            foreach (var (x, _) in SplitCommas(t, k, b))
            {
                string nm = t[x].Last;
                if (what is "PROC" or "PROCEDURE" or "FUNCTION" or "TRIGGER")
                {
                    if (RoutineKind(nm) == null && !ifExists) throw new SqlError(3701, $"Cannot drop the procedure '{nm}', because it does not exist or you do not have permission.");
                    Scalar("DELETE FROM main.__procs WHERE name = @n", ("@n", nm));
                    Scalar("DELETE FROM main.__params WHERE routine = @n", ("@n", nm));
                    Scalar("DELETE FROM main.__objdates WHERE name = @n", ("@n", nm));
                }
                else if (what == "INDEX") Exec($"DROP INDEX IF EXISTS {Translator.Quote(nm)}");
                else
                {
                    // A missing #table is dropped without error here, where SQL Server reports
                    // error 3701 for DROP TABLE #t without IF EXISTS.
                    if (nm.StartsWith("#")) ifExists = true;
                    try { Exec($"DROP {what} {(ifExists ? "IF EXISTS " : "")}{(nm.StartsWith("#") ? "temp." : "")}{Translator.Quote(nm)}"); }
                    catch (SqliteException e) { throw Map(e, "DROP " + nm); }
                    finally { if (!nm.StartsWith("#")) Scalar("DELETE FROM main.__objdates WHERE name = @n", ("@n", nm)); }
                }
            }
            return;
        }
        if (first.Is("ALTER") && t[a + 1].Is("TABLE"))
        {
            string nm = Translator.Quote(t[a + 2].Last);
            int k = a + 3;
            if (t[k].Is("ADD") && !(t[k + 1].Is("CONSTRAINT") || t[k + 1].Is("PRIMARY") || t[k + 1].Is("FOREIGN") || t[k + 1].Is("UNIQUE") || t[k + 1].Is("CHECK") || t[k + 1].Is("DEFAULT")))
            {
                foreach (var (x, y) in SplitCommas(t, k + 1, b))
                {
                    var body = TableBody(t, x, y);
                    Exec($"ALTER TABLE {nm} ADD COLUMN {body[1..^1]}");
                    ColumnTriggers(t[a + 2].Last, false);
                }
            }
            else if (t[k].Is("ADD") && TopLevel(t, k, b, "DEFAULT") is int df && df > 0 && TopLevel(t, df, b, "FOR") is int fo && fo > 0)
                SetDefault(t[a + 2].Last, t[fo + 1].Last, tr.Expr(t, df + 1, fo, new Translated()));
            else if (t[k].Is("DROP") && t[k + 1].Is("COLUMN")) foreach (var (x, _) in SplitCommas(t, k + 2, b)) Exec($"ALTER TABLE {nm} DROP COLUMN {Translator.Quote(t[x].Last)}");
            // Other ALTER TABLE forms return without changing the table. These include ALTER
            // COLUMN, DROP CONSTRAINT, and ADD CONSTRAINT with a primary key, foreign key, unique
            // or check clause, all of which SQL Server applies.
            return;
        }
        // TRUNCATE runs as a DELETE, so SQLite's AUTOINCREMENT sequence is kept and an IDENTITY
        // column carries on from its last value. SQL Server restarts it at the seed.
        if (first.Is("TRUNCATE")) { var q0 = new Translated(); Run($"DELETE FROM {tr.Expr(t, a + 2, b, q0)}", q0); return; }
        if (first.Is("INSERT"))
        {
            int k = a + 1; if (t[k].Is("INTO")) k++;
            int ex = k; while (ex < b && !t[ex].Is("EXEC") && !t[ex].Is("EXECUTE")) { if (t[ex].IsOp("(")) ex = Close(t, ex) - 1; ex++; }
            if (ex < b)
            {
                var cap = new Output(new TdsWriter(), null) { Capture = new() };
                Execute(t, ex + 1, b, cap);
                var target = tr.Expr(t, k, ex, new Translated());
                foreach (var row in cap.Capture)
                {
                    var q1 = new Translated();
                    for (int c = 0; c < row.Length; c++) { q1.Vars.Add("@__c" + c); frame.Vars["@__c" + c] = row[c]; }
                    Run($"INSERT INTO {target} VALUES ({string.Join(", ", Enumerable.Range(0, row.Length).Select(c => "@__c" + c))})", q1);
                }
                rowCount = cap.Capture.Count;
                if (!noCount) o.Done(rowCount, true);
                return;
            }
        }
        if ((first.Is("UPDATE") || first.Is("DELETE")) && JoinedDml(t, a, b) is { } jd)
        {
            var rj = Run(jd.sql, jd.q);
            rowCount = Math.Max(0, rj.Affected);
            if (!noCount) o.Done(rowCount, true);
            return;
        }
        var q = tr.Query(t, a, b);
        string sql = q.Sql;
        // (SELECT ...) ORDER BY ..., (SELECT ...) UNION ALL (SELECT ...): SQLite takes no query in parentheses at the top or in a compound
        if (first.IsOp("(")) sql = "SELECT * FROM " + System.Text.RegularExpressions.Regex.Replace(sql, @"\b(UNION ALL|UNION|EXCEPT|INTERSECT) \(", "$1 SELECT * FROM (", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        if (first.Is("INSERT") && !t[a + 1].Is("INTO")) sql = "INSERT INTO" + sql[6..];
        if (first.Is("DELETE") && !t[a + 1].Is("FROM")) sql = "DELETE FROM" + sql[6..];
        if (q.Into != null)
        {
            bool temp = q.Into.StartsWith("#"); string nm = Translator.Quote(q.Into.Split('.')[^1]);
            var probe = Run($"SELECT * FROM ({sql}) LIMIT 0", q);
            var colsDef = probe.Names.Select((n, i) => Translator.Quote(n) + " " + (probe.Decls[i] ?? "")).ToList();
            Exec($"CREATE {(temp ? "TEMP " : "")}TABLE {nm} ({string.Join(", ", colsDef)})");
            if (temp && frame.Proc != "") frame.Temps.Add(q.Into);
            var r0 = Run($"INSERT INTO {nm} {sql}", q);
            rowCount = r0.Affected;
            if (!noCount) o.Done(rowCount, true);
            return;
        }
        var r = Run(sql, q);
        if (q.Assign.Count > 0)
        {
            foreach (var row in r.Rows) for (int i = 0; i < q.Assign.Count && i < row.Length; i++) Assign(q.Assign[i], row[i]);
            rowCount = r.Rows.Count;
            return;
        }
        if (r.Names.Count > 0)
        {
            rowCount = r.Rows.Count;
            if (!q.Star) foreach (var (i, ty) in q.Hints) if (i < r.Decls.Count && r.Decls[i] == null) r.Decls[i] = ty;
            if (q.Sources.Count > 0 && r.Decls.Any(d => d == null))
            {
                var vt = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                using (var c = cn.CreateCommand())
                {
                    c.CommandText = $"SELECT col, type FROM main.__viewtypes WHERE view IN ({string.Join(", ", q.Sources.Select((_, k) => "@s" + k))})";
                    int k = 0; foreach (var src in q.Sources) c.Parameters.AddWithValue("@s" + k++, src);
                    using var rd = c.ExecuteReader(); while (rd.Read()) vt[rd.GetString(0)] = rd.GetString(1);
                }
                for (int i = 0; i < r.Decls.Count; i++) if (r.Decls[i] == null && vt.TryGetValue(r.Names[i], out var ty)) r.Decls[i] = ty;
            }
            if (!q.Star) foreach (var (i, ty) in q.Weak) if (i < r.Decls.Count && r.Decls[i] == null && r.Rows.All(x => x[i] == null)) r.Decls[i] = ty;
            o.Result(Conv.Columns(r.Names, r.Decls, r.Rows), r.Rows, !noCount);
        }
        else
        {
            rowCount = Math.Max(0, r.Affected);
            if (!noCount && (first.Is("INSERT") || first.Is("UPDATE") || first.Is("DELETE") || first.Is("MERGE"))) o.Done(rowCount, true);
        }
    }

    static int TopLevel(List<Tok> t, int from, int to, string kw)
    {
        int d = 0, cd = 0;
        for (int i = from; i < to; i++)
        {
            if (t[i].IsOp("(")) d++; else if (t[i].IsOp(")")) d--;
            else if (t[i].Is("CASE")) cd++; else if (t[i].Is("END")) cd--;
            else if (d == 0 && cd == 0 && t[i].Is(kw)) return i;
        }
        return -1;
    }

    // UPDATE x SET .. FROM .. JOIN .. and DELETE x FROM .. JOIN ..: the target's rows are found by rowid through the joined query.
    (string sql, Translated q)? JoinedDml(List<Tok> t, int a, int b)
    {
        bool upd = t[a].Is("UPDATE");
        int i = a + 1;
        if (!upd && t[i].Is("FROM")) i++;
        var x = t[i];
        int set = upd ? i + 1 : -1;
        if (upd && (set >= b || !t[set].Is("SET"))) return null;
        int from = upd ? TopLevel(t, set + 1, b, "FROM") : i + 1;
        if (from < 0 || from >= b || !t[from].Is("FROM")) return null;
        int where = TopLevel(t, from + 1, b, "WHERE"); if (where < 0) where = b;
        string xn = x.Last, real = null;
        var q = new Translated();
        for (int k = from + 1, d = 0; k < where; k++)
        {
            if (t[k].IsOp("(")) d++; else if (t[k].IsOp(")")) d--;
            if (d != 0 || !(t[k].K is K.Name or K.QId or K.Word) || (t[k].K == K.Word && Parser.IsKeyword(t[k].V))) continue;
            int n = k + 1; if (n < where && t[n].Is("AS")) n++;
            bool aliased = n < where && (t[n].K == K.QId || (t[n].K == K.Word && !Parser.IsKeyword(t[n].V)));
            if ((aliased && t[n].V.Equals(xn, StringComparison.OrdinalIgnoreCase)) || (!aliased && t[k].Last.Equals(xn, StringComparison.OrdinalIgnoreCase))) { real = tr.Expr(t, k, k + 1, q); break; }
        }
        string xq = Translator.Quote(xn);
        string fromSql = tr.Expr(t, from + 1, where, q);
        if (real == null) { real = tr.Expr(t, i, i + 1, q); fromSql = real + " AS " + xq + ", " + fromSql; }
        string whereSql = where < b ? " WHERE " + tr.Expr(t, where + 1, b, q) : "";
        if (!upd) return ($"DELETE FROM {real} WHERE rowid IN (SELECT {xq}.rowid FROM {fromSql}{whereSql})", q);
        var cols = new List<string>(); var vals = new List<string>();
        foreach (var (p, e) in SplitCommas(t, set + 1, from))
        {
            string col = Translator.Quote(t[p].Last), op = t[p + 1].V, v = tr.Expr(t, p + 2, e, q);
            if (op == "+=") v = $"tsql_add({xq}.{col}, ({v}))"; else if (op == "-=") v = $"{xq}.{col} - ({v})";
            cols.Add(col); vals.Add(v);
        }
        return ($"UPDATE {real} AS {xq} SET {string.Join(", ", cols.Select((c, k) => $"{c} = __u.v{k}"))} FROM (SELECT {xq}.rowid AS __rid, {string.Join(", ", vals.Select((v, k) => $"{v} AS v{k}"))} FROM {fromSql}{whereSql}) AS __u WHERE {xq}.rowid = __u.__rid", q);
    }

    // ALTER TABLE .. ADD DEFAULT .. FOR col: SQLite keeps defaults only in the CREATE text, so the text is amended in place.
    void SetDefault(string table, string col, string expr)
    {
        var sql = Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @n COLLATE NOCASE", ("@n", table)) as string;
        if (sql == null) throw new SqlError(4902, $"Cannot find the object \"{table}\" because it does not exist or you do not have permissions.");
        int at = sql.IndexOf(Translator.Quote(col) + " ", StringComparison.OrdinalIgnoreCase);
        if (at < 0) return;
        int d = 0, i = at; bool quoted = false;
        for (; i < sql.Length; i++)
        {
            char c = sql[i];
            if (c == '\'') quoted = !quoted;
            else if (quoted) continue;
            else if (c == '(') d++;
            else if (c == ')') { if (d == 0) break; d--; }
            else if (c == ',' && d == 0) break;
        }
        var def = sql[at..i];
        int old = def.IndexOf(" DEFAULT (", StringComparison.Ordinal);
        // A column that already has a DEFAULT keeps it, and the new one is dropped without error.
        // SQL Server refuses with error 1781.
        if (old >= 0) return;
        sql = sql[..i] + $" DEFAULT ({expr})" + sql[i..];
        long ver = (long)Scalar("PRAGMA schema_version");
        Exec("PRAGMA writable_schema = ON");
        try { Scalar("UPDATE sqlite_master SET sql = @s WHERE type = 'table' AND name = @n COLLATE NOCASE", ("@s", sql), ("@n", table)); Exec($"PRAGMA schema_version = {ver + 1}"); }
        finally { Exec("PRAGMA writable_schema = OFF"); }
    }

    public void Reset()
    {
        if (tranCount > 0) { tranCount = 0; try { Exec("ROLLBACK"); } catch { } }
        var temps = new List<string>();
        // SQLite's own temp.sqlite_sequence (made by the first #table with IDENTITY) can't be dropped; its rows go with their tables.
        using (var c = cn.CreateCommand()) { c.CommandText = "SELECT name FROM sqlite_temp_master WHERE type = 'table' AND substr(name, 1, 7) <> 'sqlite_'"; using var r = c.ExecuteReader(); while (r.Read()) temps.Add(r.GetString(0)); }
        foreach (var n in temps) Exec($"DROP TABLE IF EXISTS temp.{Translator.Quote(n)}");
        noCount = false;
        if (!DbName.Equals(loginDb, StringComparison.OrdinalIgnoreCase)) Open(loginDb);
    }

    // ---- SQLite functions with T-SQL's meaning ----
    void Register()
    {
        cn.CreateCollation("TSQL", (x, y) => string.Compare(x.TrimEnd(' '), y.TrimEnd(' '), StringComparison.OrdinalIgnoreCase));
        void F(string name, Func<object[], object> f, bool det = true) => cn.CreateFunction(name, (object[] a) =>
        {
            try { return f(a.Select(v => v is DBNull ? null : v).ToArray()); }
            catch (SqlError e) { funcError = e; throw; }
        }, det);
        object S(object v, Func<string, object> f) => v == null ? null : f(Conv.ToStr(v));
        F("tsql_add", a => Conv.Add(a[0], a[1]));
        F("tsql_div", a =>
        {
            if (a[0] == null || a[1] == null) return null;
            if (Conv.ToDouble(a[1]) == 0) throw new SqlError(8134, "Divide by zero error encountered.");
            return a[0] is long x && a[1] is long y ? (object)(x / y) : Conv.ToDouble(a[0]) / Conv.ToDouble(a[1]);
        });
        F("tsql_convert", a => Conv.Cast((string)a[0], a[1], a.Length > 2 && a[2] != null ? (int)Conv.ToLong(a[2]) : -1));
        F("tsql_parse", a =>
        {
            if (a[1] == null) return null;
            var ci = a[2] == null ? System.Globalization.CultureInfo.CurrentCulture : new System.Globalization.CultureInfo(Conv.ToStr(a[2]));
            string ty = Conv.ParseType((string)a[0]).name, str = Conv.ToStr(a[1]).Trim();
            object r = null;
            if (ty is "datetime" or "date" or "smalldatetime" or "datetime2") { if (DateTime.TryParse(str, ci, System.Globalization.DateTimeStyles.None, out var d)) r = Conv.Cast((string)a[0], Conv.DateStr(d)); }
            else if (double.TryParse(str, System.Globalization.NumberStyles.Any, ci, out var x)) r = Conv.Cast((string)a[0], x);
            if (r == null && Conv.ToLong(a[3]) == 0) throw new SqlError(9819, $"Error converting string value '{str}' into data type {a[0]} using culture '{a[2]}'.");
            return r;
        });
        F("tsql_try_convert", a => { try { return Conv.Cast((string)a[0], a[1], a.Length > 2 && a[2] != null ? (int)Conv.ToLong(a[2]) : -1); } catch (SqlError) { return null; } catch (FormatException) { return null; } });
        F("tsql_len", a => S(a[0], s => (long)s.TrimEnd(' ').Length));
        // Text gives its count of characters, so DATALENGTH(N'abc') is 3 here. SQL Server gives 6,
        // counting two bytes per nvarchar character.
        F("tsql_datalength", a => a[0] is byte[] bb ? bb.Length : S(a[0], s => (long)s.Length));
        F("tsql_getdate", a => Conv.DateStr(DateTime.Now), false);
        F("tsql_getutcdate", a => Conv.DateStr(DateTime.UtcNow), false);
        F("tsql_charindex", a => a[0] == null || a[1] == null ? null : (long)(Conv.ToStr(a[1]).IndexOf(Conv.ToStr(a[0]), Math.Max(0, a.Length > 2 ? (int)Conv.ToLong(a[2]) - 1 : 0), StringComparison.OrdinalIgnoreCase) + 1));
        // The pattern's leading and trailing % are trimmed and the rest is matched anywhere in the
        // text. So PATINDEX('abc%', 'xabc') is 2 here, where SQL Server anchors a pattern without
        // a leading % at the start and gives 0.
        F("tsql_patindex", a => a[0] == null || a[1] == null ? null : (long)(System.Text.RegularExpressions.Regex.Match(Conv.ToStr(a[1]), LikeRegex(Conv.ToStr(a[0])), System.Text.RegularExpressions.RegexOptions.IgnoreCase) is var m && m.Success ? m.Index + 1 : 0));
        // A negative length is clamped to give an empty string here, where SQL Server's LEFT fails
        // with an invalid length error.
        F("tsql_left", a => S(a[0], s => s[..Math.Clamp((int)Conv.ToLong(a[1]), 0, s.Length)]));
        F("tsql_right", a => S(a[0], s => s[(s.Length - Math.Clamp((int)Conv.ToLong(a[1]), 0, s.Length))..]));
        F("tsql_upper", a => S(a[0], s => s.ToUpperInvariant()));
        F("tsql_lower", a => S(a[0], s => s.ToLowerInvariant()));
        // A negative count makes the .NET string constructor throw here, where SQL Server's SPACE
        // returns NULL.
        F("tsql_space", a => new string(' ', (int)Conv.ToLong(a[0])));
        F("tsql_replicate", a => S(a[0], s => string.Concat(Enumerable.Repeat(s, Math.Max(0, (int)Conv.ToLong(a[1]))))));
        F("tsql_reverse", a => S(a[0], s => new string(s.Reverse().ToArray())));
        F("tsql_str", a => a[0] == null ? null : Conv.ToDouble(a[0]).ToString("F" + (a.Length > 2 ? Conv.ToLong(a[2]) : 0), System.Globalization.CultureInfo.InvariantCulture).PadLeft(a.Length > 1 ? (int)Conv.ToLong(a[1]) : 10));
        F("tsql_stuff", a => S(a[0], s => { int st = (int)Conv.ToLong(a[1]) - 1, n = (int)Conv.ToLong(a[2]); if (st < 0 || st > s.Length) return null; return s[..st] + (Conv.ToStr(a[3]) ?? "") + s[Math.Min(s.Length, st + n)..]; }));
        F("tsql_year", a => a[0] == null ? null : (long)Conv.ToDate(a[0]).Year);
        F("tsql_month", a => a[0] == null ? null : (long)Conv.ToDate(a[0]).Month);
        F("tsql_day", a => a[0] == null ? null : (long)Conv.ToDate(a[0]).Day);
        F("tsql_newid", a => Guid.NewGuid().ToString().ToUpperInvariant(), false);
        F("tsql_isnumeric", a => a[0] != null && Conv.TryNum(a[0], out _) && !(a[0] is string s && (s.Trim() == "" || s.Trim().ToLower() is "true" or "false")) ? 1L : 0L);
        F("tsql_isdate", a => a[0] is string s && Conv.TryDate(s, out _) ? 1L : 0L);
        F("tsql_round", a =>
        {
            if (a[0] == null) return null;
            int n = (int)Conv.ToLong(a[1]); double x = Conv.ToDouble(a[0]);
            bool trunc = a.Length > 2 && a[2] != null && Conv.ToLong(a[2]) != 0;
            double p = Math.Pow(10, n);
            double r = trunc ? Math.Truncate(x * p) / p : Math.Round(x * p, MidpointRounding.AwayFromZero) / p;
            return a[0] is long ? (object)(long)r : r;
        });
        // CEILING and FLOOR always give an integer, so CEILING(2.5E0) is the integer 3 here. SQL
        // Server keeps the input's type and returns the float 3.
        F("tsql_ceiling", a => a[0] == null ? null : (long)Math.Ceiling(Conv.ToDouble(a[0])));
        F("tsql_floor", a => a[0] == null ? null : (long)Math.Floor(Conv.ToDouble(a[0])));
        F("tsql_power", a => a[0] == null ? null : Math.Pow(Conv.ToDouble(a[0]), Conv.ToDouble(a[1])) is var p && a[0] is long && p == Math.Floor(p) ? (object)(long)p : p);
        F("tsql_sqrt", a => a[0] == null ? null : Math.Sqrt(Conv.ToDouble(a[0])));
        F("tsql_square", a => a[0] == null ? null : Conv.ToDouble(a[0]) * Conv.ToDouble(a[0]));
        F("tsql_sign", a => a[0] == null ? null : (long)Math.Sign(Conv.ToDouble(a[0])));
        F("tsql_dbname", a => DbName, false);
        F("tsql_schema", a => "dbo");
        F("tsql_is_srvrolemember", a => 1L, false); // no server roles here: every login may do everything, as a sysadmin
        F("tsql_user", a => User, false);
        F("tsql_host", a => Environment.MachineName, false);
        // APP_NAME() is always empty here, where SQL Server returns the application name the
        // client sent at login.
        F("tsql_app", a => "", false);
        F("tsql_quotename", a => S(a[0], s => "[" + s.Replace("]", "]]") + "]"));
        F("tsql_concat", a => string.Concat(a.Select(v => Conv.ToStr(v) ?? "")));
        F("tsql_format", a =>
        {
            if (a[0] == null) return null;
            var ci = a.Length > 2 && a[2] != null ? new System.Globalization.CultureInfo(Conv.ToStr(a[2])) : System.Globalization.CultureInfo.InvariantCulture;
            return Conv.IsNum(a[0]) ? Conv.ToDouble(a[0]).ToString(Conv.ToStr(a[1]), ci) : Conv.ToDate(a[0]).ToString(Conv.ToStr(a[1]), ci);
        });
        F("tsql_eomonth", a => { var d = Conv.ToDate(a[0]); return Conv.DateStr(new DateTime(d.Year, d.Month, DateTime.DaysInMonth(d.Year, d.Month))); });
        F("tsql_error_message", a => lastError?.Message, false);
        F("tsql_error_number", a => (long?)lastError?.Number, false);
        F("tsql_error_severity", a => (long?)lastError?.Severity, false);
        // ERROR_STATE() is always 1 once an error is caught, since the state given to RAISERROR or
        // THROW is never kept. SQL Server returns that state.
        F("tsql_error_state", a => lastError == null ? null : 1L, false);
        F("tsql_error_line", a => (long?)lastError?.Line, false);
        F("tsql_error_procedure", a => lastError?.Proc, false);
        F("tsql_objectproperty", a => a[0] == null ? null : Scalar("SELECT xtype FROM sysobjects WHERE id = @i", ("@i", a[0])) is string x ? (Conv.ToStr(a[1]).ToLowerInvariant() switch { "isusertable" or "istable" => x == "U", "isview" => x == "V", "isprocedure" => x == "P", "isscalarfunction" => x == "FN", "istablefunction" => x is "IF" or "TF", _ => false } ? 1L : 0L) : null, false);
        // Only the last part of the name counts: the optional type argument is ignored, and a bare
        // '#t' finds the temp table. SQL Server filters by the type given and finds a temp table
        // from a user database only through 'tempdb..#t'.
        F("tsql_object_id", a => S(a[0], s => ObjectId(s)), false);
        // IDENT_CURRENT reads SQLite's sequence row, which exists only after a first insert, so a
        // table that never had rows gives NULL. SQL Server returns the identity seed.
        F("tsql_ident_current", a => S(a[0], s => Scalar("SELECT seq FROM sqlite_sequence WHERE name = @n", ("@n", s.Split('.')[^1].Trim('[', ']')))), false);
        // Every column that exists gives 4, whatever its type. SQL Server gives the column's
        // defined length in bytes, for example 100 for nvarchar(50).
        F("tsql_col_length", a => a[0] == null || a[1] == null ? null : Scalar("SELECT 1 FROM pragma_table_info(@t) WHERE name = @c COLLATE NOCASE", ("@t", Conv.ToStr(a[0]).Split('.')[^1].Trim('[', ']')), ("@c", Conv.ToStr(a[1]))) == null ? null : 4L, false);
        F("tsql_updated", a => updatedCols == null || updatedCols.Contains(Conv.ToStr(a[0]) ?? "") ? 1L : 0L, false);
        F("tsql_udf", a => CallFunction((string)a[0], a.Skip(1).ToArray()), false);
        F("tsql_dateadd", a => a[2] == null || a[1] == null ? null : Conv.DateStr(DateAdd((string)a[0], Conv.ToDouble(a[1]), Conv.ToDate(a[2]))));
        F("tsql_datediff", a => a[1] == null || a[2] == null ? null : DateDiff((string)a[0], Conv.ToDate(a[1]), Conv.ToDate(a[2])));
        F("tsql_datepart", a => a[1] == null ? null : DatePart((string)a[0], Conv.ToDate(a[1])));
        F("tsql_datename", a => a[1] == null ? null : ((string)a[0]).ToLowerInvariant() is "month" or "mm" or "m" ? Conv.ToDate(a[1]).ToString("MMMM", System.Globalization.CultureInfo.InvariantCulture) : ((string)a[0]).ToLowerInvariant() is "weekday" or "dw" ? Conv.ToDate(a[1]).DayOfWeek.ToString() : Conv.ToStr(DatePart((string)a[0], Conv.ToDate(a[1]))));
    }

    object ObjectId(string s)
    {
        var n = s.Split('.')[^1].Trim('[', ']');
        if (n.StartsWith("#")) return Scalar("SELECT rowid FROM sqlite_temp_master WHERE name = @n AND type = 'table'", ("@n", n));
        return Scalar("SELECT id FROM sysobjects WHERE name = @n COLLATE NOCASE", ("@n", n));
    }

    static string LikeRegex(string p) => System.Text.RegularExpressions.Regex.Escape(p.Trim('%')).Replace("_", ".").Replace("%", ".*").Replace(@"\[", "[");

    static string Part(string p) => p.ToLowerInvariant() switch
    {
        "yy" or "yyyy" or "year" => "year", "qq" or "q" or "quarter" => "quarter", "mm" or "m" or "month" => "month", "dy" or "y" or "dayofyear" => "dayofyear",
        "dd" or "d" or "day" => "day", "wk" or "ww" or "week" => "week", "dw" or "w" or "weekday" => "weekday", "hh" or "hour" => "hour",
        "mi" or "n" or "minute" => "minute", "ss" or "s" or "second" => "second", "ms" or "millisecond" => "millisecond", var x => x
    };
    /// <summary>
    /// A date part that Part does not list, such as microsecond or nanosecond, is added as days
    /// here, where SQL Server adds that unit.
    /// </summary>
    static DateTime DateAdd(string p, double n, DateTime d) => Part(p) switch
    {
        "year" => d.AddYears((int)n), "quarter" => d.AddMonths(3 * (int)n), "month" => d.AddMonths((int)n), "week" => d.AddDays(7 * (int)n),
        "hour" => d.AddHours((int)n), "minute" => d.AddMinutes((int)n), "second" => d.AddSeconds((int)n), "millisecond" => d.AddMilliseconds((int)n),
        _ => d.AddDays((int)n)
    };
    static object DateDiff(string p, DateTime a, DateTime b) => Part(p) switch
    {
        "year" => b.Year - a.Year, "quarter" => (b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3, "month" => (b.Year - a.Year) * 12 + b.Month - a.Month,
        "week" => (long)Math.Floor((b.Date.AddDays(-(int)b.DayOfWeek) - a.Date.AddDays(-(int)a.DayOfWeek)).TotalDays / 7),
        "hour" => (Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)) / TimeSpan.TicksPerHour,
        "minute" => (Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)) / TimeSpan.TicksPerMinute,
        "second" => (Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)) / TimeSpan.TicksPerSecond,
        "millisecond" => (long)(b - a).TotalMilliseconds,
        _ => (long)(b.Date - a.Date).TotalDays
    };
    static long Trunc(DateTime d, long unit) => d.Ticks / unit * unit;
    /// <summary>
    /// ISO_WEEK, TZOFFSET and any other part not listed give NULL here. SQL Server returns the ISO
    /// week or offset, or raises an error for a name it does not know.
    /// </summary>
    static object DatePart(string p, DateTime d) => Part(p) switch
    {
        "year" => (long)d.Year, "quarter" => (long)((d.Month - 1) / 3 + 1), "month" => (long)d.Month, "dayofyear" => (long)d.DayOfYear, "day" => (long)d.Day,
        "week" => (long)System.Globalization.CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, System.Globalization.CalendarWeekRule.FirstDay, DayOfWeek.Sunday),
        "weekday" => (long)d.DayOfWeek + 1, "hour" => (long)d.Hour, "minute" => (long)d.Minute, "second" => (long)d.Second, "millisecond" => (long)d.Millisecond, _ => null
    };
}

// Splits T-SQL into statements (T-SQL needs no semicolons: a statement ends where the next one starts).
class Parser
{
    readonly List<Tok> t; public int P;
    public Parser(List<Tok> ts) { t = ts; }
    public static bool IsKeyword(string w) => Starters.Contains(w) || w.ToUpperInvariant() is "FROM" or "WHERE" or "JOIN" or "INNER" or "LEFT" or "RIGHT" or "FULL" or "OUTER" or "CROSS" or "ON" or "AND" or "OR" or "AS" or "WITH" or "NOT" or "IN" or "IS" or "NULL" or "GROUP" or "ORDER" or "HAVING" or "UNION";

    static readonly HashSet<string> Starters = new(StringComparer.OrdinalIgnoreCase) {
        "SELECT","INSERT","UPDATE","DELETE","DECLARE","SET","IF","ELSE","WHILE","BEGIN","END","RETURN","EXEC","EXECUTE","CREATE","DROP","ALTER","PRINT",
        "TRUNCATE","WITH","USE","BREAK","CONTINUE","GOTO","RAISERROR","THROW","COMMIT","ROLLBACK","SAVE","MERGE","OPEN","FETCH","CLOSE","DEALLOCATE",
        "GRANT","DENY","REVOKE","BACKUP","RESTORE","WAITFOR","ENABLE","DISABLE" };

    public List<Stmt> Block(bool batch)
    {
        var r = new List<Stmt>();
        bool firstStmt = batch;
        while (P < t.Count)
        {
            if (t[P].IsOp(";")) { P++; continue; }
            if (t[P].Is("END") && !batch) break;
            if (firstStmt && t[P].K is K.Word or K.Name or K.QId && !Starters.Contains(t[P].V))
            {
                int e = End(P, "EXEC");
                r.Add(new Stmt { Kind = "procname", A = P, B = e, T = t }); P = e; firstStmt = false; continue;
            }
            firstStmt = false;
            r.Add(Statement());
        }
        return r;
    }

    Stmt Statement()
    {
        while (P < t.Count && t[P].IsOp(";")) P++;
        var s = new Stmt { T = t, A = P };
        var w = t[P];
        string k = w.K == K.Word ? w.V.ToUpperInvariant() : "";
        switch (k)
        {
            case "BEGIN":
                if (P + 1 < t.Count && (t[P + 1].Is("TRAN") || t[P + 1].Is("TRANSACTION")))
                {
                    s.Kind = "begintran"; P += 2;
                    if (P < t.Count && (t[P].K == K.Word && !Starters.Contains(t[P].V) || t[P].K == K.Var)) P++;
                    s.B = P; return s;
                }
                if (P + 1 < t.Count && t[P + 1].Is("TRY"))
                {
                    P += 2; s.Kind = "try"; s.Body = Block(false); P += 2; // END TRY
                    P += 2; s.Else = new Stmt { Kind = "block", T = t, Body = Block(false) }; P += 2; // BEGIN CATCH .. END CATCH
                    s.B = P; return s;
                }
                P++; s.Kind = "block"; s.Body = Block(false);
                if (P < t.Count) P++;
                s.B = P; return s;
            case "IF":
            case "WHILE":
                s.Kind = k.ToLowerInvariant(); s.CondA = P + 1; s.CondB = CondEnd(P + 1); P = s.CondB;
                s.Then = Statement();
                while (P < t.Count && t[P].IsOp(";")) P++;
                if (k == "IF" && P < t.Count && t[P].Is("ELSE")) { P++; s.Else = Statement(); }
                s.B = P; return s;
            case "CREATE":
            case "ALTER":
                {
                    int i = P + 1; if (t[i].Is("OR")) i += 2;
                    if (t[i].Is("PROC") || t[i].Is("PROCEDURE") || t[i].Is("FUNCTION") || t[i].Is("VIEW") || t[i].Is("TRIGGER"))
                    {
                        // A CREATE or ALTER of a procedure, function, view or trigger takes every
                        // token to the end of the batch, even after other statements. SQL Server
                        // requires it to be the batch's first statement, giving error 111
                        // otherwise.
                        s.Kind = "routine"; int e = t.Count; while (e > P && t[e - 1].IsOp(";")) e--; s.B = e; P = t.Count; return s;
                    }
                    break;
                }
            case "COMMIT": case "ROLLBACK": case "SAVE":
                s.Kind = k.ToLowerInvariant(); P++;
                if (P < t.Count && (t[P].Is("TRAN") || t[P].Is("TRANSACTION") || t[P].Is("WORK"))) P++;
                if (P < t.Count && (t[P].K == K.Word && !Starters.Contains(t[P].V) || t[P].K == K.Var)) P++;
                s.B = P; return s;
            case "BREAK": case "CONTINUE": s.Kind = k.ToLowerInvariant(); s.B = ++P; return s;
            case "RETURN":
                s.Kind = "return";
                s.B = P + 1 < t.Count && !(t[P + 1].K == K.Word && Starters.Contains(t[P + 1].V)) && !t[P + 1].IsOp(";") ? End(P, "RETURN") : P + 1;
                P = s.B; return s;
        }
        s.Kind = k.ToLowerInvariant();
        s.B = End(P, k); P = s.B;
        return s;
    }

    int CondEnd(int i)
    {
        int d = 0, cd = 0;
        for (; i < t.Count; i++)
        {
            var x = t[i];
            if (x.IsOp("(")) d++; else if (x.IsOp(")")) d--;
            else if (x.Is("CASE")) cd++;
            else if (x.Is("END") && cd > 0) cd--;
            else if (d == 0 && cd == 0 && x.K == K.Word && Starters.Contains(x.V)) return i;
        }
        return i;
    }

    int End(int p, string first)
    {
        int d = t[p].IsOp("(") ? 1 : 0, cd = 0; bool sawSet = false, sawSel = false;
        for (int j = p + 1; j < t.Count; j++)
        {
            var x = t[j];
            if (x.IsOp("(")) { d++; continue; }
            if (x.IsOp(")")) { d--; continue; }
            if (x.Is("CASE")) { cd++; continue; }
            if (x.Is("END") && cd > 0) { cd--; continue; }
            if (d > 0 || cd > 0) continue;
            if (x.IsOp(";")) return j;
            if (x.Is("VALUES")) sawSel = true;
            if (x.K != K.Word || !Starters.Contains(x.V)) continue;
            var prev = t[j - 1];
            string v = x.V.ToUpperInvariant();
            if (v == "SELECT")
            {
                if (prev.Is("UNION") || prev.Is("ALL") || prev.Is("EXCEPT") || prev.Is("INTERSECT") || prev.Is("FOR")) continue;
                if ((first == "INSERT" || first == "WITH") && !sawSel) { sawSel = true; continue; }
            }
            else if (v == "SET" && first == "UPDATE" && !sawSet) { sawSet = true; continue; }
            else if ((v == "EXEC" || v == "EXECUTE") && first == "INSERT" && !sawSel) { sawSel = true; continue; }
            else if (v == "WITH" && j + 1 < t.Count && (t[j + 1].IsOp("(") || t[j + 1].Is("TIES") || t[j + 1].Is("NOWAIT") || t[j + 1].Is("LOG") || t[j + 1].Is("SETERROR") || t[j + 1].Is("RECOMPILE"))) continue;
            else if ((v == "DELETE" || v == "UPDATE") && prev.Is("ON")) continue;
            else if (v == "IF" && (prev.Is("TABLE") || prev.Is("VIEW") || prev.Is("PROCEDURE") || prev.Is("PROC") || prev.Is("FUNCTION") || prev.Is("INDEX"))) continue;
            else if (first is "GRANT" or "DENY" or "REVOKE" && (prev.Is("GRANT") || prev.Is("DENY") || prev.Is("REVOKE") || prev.IsOp(","))) continue;
            else if (v == "SET" && first == "MERGE") continue;
            else if ((v == "ENABLE" || v == "DISABLE") && first == "ALTER") continue;
            else if (v == "WITH" && (first == "CREATE" || first == "ALTER")) continue;
            else if ((v == "UPDATE" || v == "DELETE" || v == "INSERT") && first == "MERGE") continue;
            return j;
        }
        return t.Count;
    }
}
