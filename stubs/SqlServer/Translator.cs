// Stands in for SQL Server: reads T-SQL into tokens and rewrites expressions and queries into SQLite's dialect.
using System.Text;

namespace SqlServer;

/// <summary>
/// Lexes T-SQL text into tokens, merging dotted names into one token and rewriting x += e as x = x
/// + (e). It then nests the tokens into a tree of parenthesised groups and CASE blocks, and emits
/// SQLite SQL from that tree. Along the way it maps functions to tsql_ helpers, routes + and /
/// through tsql_add and tsql_div, and resolves names and routines through the Engine. Query and
/// Expr save and restore the shared Translated record, which Emit fills with assignments,
/// variables, sources and result-column types.
/// </summary>
enum K { Word, QId, Str, Num, Var, Op, Blob, Name }

class Tok
{
    public K K; public string V = ""; public List<Tok> Parts;
    public int Line;
    public bool Is(string w) => (K == K.Word) && string.Equals(V, w, StringComparison.OrdinalIgnoreCase);
    public bool IsOp(string o) => K == K.Op && V == o;
    public string Last => Parts != null ? Parts[^1].V : V;
    public override string ToString() => K switch
    {
        K.Str => "'" + V.Replace("'", "''") + "'",
        K.QId => "[" + V + "]",
        K.Name => string.Join(".", Parts.Select(p => p.ToString())),
        _ => V
    };
}

static class Lexer
{
    public static List<Tok> Lex(string s)
    {
        var r = new List<Tok>(); int i = 0, n = s.Length, line = 1;
        while (i < n)
        {
            char c = s[i];
            if (c == '\n') { line++; i++; continue; }
            if (char.IsWhiteSpace(c)) { i++; continue; }
            if (c == '-' && i + 1 < n && s[i + 1] == '-') { while (i < n && s[i] != '\n') i++; continue; }
            if (c == '/' && i + 1 < n && s[i + 1] == '*')
            {
                int depth = 0;
                while (i < n)
                {
                    if (s[i] == '/' && i + 1 < n && s[i + 1] == '*') { depth++; i += 2; }
                    else if (s[i] == '*' && i + 1 < n && s[i + 1] == '/') { depth--; i += 2; if (depth == 0) break; }
                    else { if (s[i] == '\n') line++; i++; }
                }
                continue;
            }
            var t = new Tok { Line = line };
            if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < n && s[i + 1] == '\''))
            {
                if (c != '\'') i++;
                var sb = new StringBuilder(); i++;
                // An unclosed quote runs the string to the end of the text with no error, unlike
                // SQL Server, which rejects an unclosed quotation mark.
                while (i < n) { if (s[i] == '\'') { if (i + 1 < n && s[i + 1] == '\'') { sb.Append('\''); i += 2; continue; } i++; break; } if (s[i] == '\n') line++; sb.Append(s[i++]); }
                t.K = K.Str; t.V = sb.ToString();
            }
            else if (c == '[' || c == '"')
            {
                // Double quotes always make an identifier here, whatever the session's
                // QUOTED_IDENTIFIER setting; SQL Server reads them as a string literal when that
                // setting is OFF.
                char e = c == '[' ? ']' : '"'; var sb = new StringBuilder(); i++;
                while (i < n) { if (s[i] == e) { if (i + 1 < n && s[i + 1] == e) { sb.Append(e); i += 2; continue; } i++; break; } sb.Append(s[i++]); }
                t.K = K.QId; t.V = sb.ToString();
            }
            else if (c == '0' && i + 1 < n && (s[i + 1] == 'x' || s[i + 1] == 'X'))
            {
                int st = i += 2; while (i < n && Uri.IsHexDigit(s[i])) i++;
                t.K = K.Blob; t.V = s[st..i];
            }
            else if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(s[i + 1])))
            {
                int st = i; while (i < n && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                if (i < n && (s[i] == 'e' || s[i] == 'E') && i + 1 < n && (char.IsDigit(s[i + 1]) || ((s[i + 1] == '-' || s[i + 1] == '+') && i + 2 < n && char.IsDigit(s[i + 2])))) { i += 2; while (i < n && char.IsDigit(s[i])) i++; }
                t.K = K.Num; t.V = s[st..i];
            }
            else if (c == '@' || c == '#' || c == '_' || char.IsLetter(c))
            {
                int st = i++; while (i < n && (char.IsLetterOrDigit(s[i]) || s[i] is '_' or '#' or '$' or '@')) i++;
                t.K = c == '@' ? K.Var : K.Word; t.V = s[st..i];
            }
            else
            {
                string two = i + 1 < n ? s.Substring(i, 2) : "";
                int sp = i + 1; while (c is '<' or '>' or '!' && sp < n && s[sp] is ' ' or '\t') sp++;
                if (two is "<=" or ">=" or "<>" or "!=" or "!<" or "!>" or "+=" or "-=" or "*=" or "/=") { t.V = two; i += 2; }
                // SQL Server also takes a comparison written with spaces inside it ("> =").
                else if (sp > i + 1 && sp < n && (s[sp] == '=' || c == '<' && s[sp] == '>')) { t.V = $"{c}{s[sp]}"; i = sp + 1; }
                else { t.V = c.ToString(); i++; }
                t.K = K.Op;
            }
            r.Add(t);
        }
        return Compound(MergeNames(r));
    }

    static readonly HashSet<string> EndWords = new(StringComparer.OrdinalIgnoreCase) { "WHERE", "FROM", "SELECT", "UPDATE", "INSERT", "DELETE", "SET", "IF", "ELSE", "BEGIN", "END", "DECLARE", "EXEC", "EXECUTE", "RETURN", "WHILE", "PRINT", "OUTPUT" };
    // x += e (and -=, *=, /=) becomes x = x + (e), up to the next top-level comma or clause.
    static List<Tok> Compound(List<Tok> ts)
    {
        for (int i = 1; i < ts.Count; i++)
        {
            if (ts[i].K != K.Op || ts[i].V is not ("+=" or "-=" or "*=" or "/=")) continue;
            int e = i + 1, depth = 0;
            for (; e < ts.Count; e++)
            {
                var x = ts[e];
                if (x.IsOp("(")) depth++; else if (x.IsOp(")")) { if (depth == 0) break; depth--; }
                else if (depth == 0 && (x.IsOp(",") || x.IsOp(";") || (x.K == K.Word && EndWords.Contains(x.V)))) break;
            }
            string op = ts[i].V[..1];
            ts.Insert(e, new Tok { K = K.Op, V = ")", Line = ts[i].Line });
            ts[i] = new Tok { K = K.Op, V = "=", Line = ts[i].Line };
            ts.InsertRange(i + 1, new[] { ts[i - 1], new Tok { K = K.Op, V = op, Line = ts[i].Line }, new Tok { K = K.Op, V = "(", Line = ts[i].Line } });
        }
        return ts;
    }

    // a.b.c, a..c and t.* become one Name token.
    static List<Tok> MergeNames(List<Tok> ts)
    {
        var r = new List<Tok>();
        for (int i = 0; i < ts.Count; i++)
        {
            var t = ts[i];
            if ((t.K == K.Word || t.K == K.QId) && i + 1 < ts.Count && ts[i + 1].IsOp("."))
            {
                var parts = new List<Tok> { t };
                while (i + 1 < ts.Count && ts[i + 1].IsOp("."))
                {
                    i++;
                    if (i + 1 < ts.Count && (ts[i + 1].K == K.Word || ts[i + 1].K == K.QId || ts[i + 1].IsOp("*"))) { parts.Add(ts[++i]); }
                    else if (i + 1 < ts.Count && ts[i + 1].IsOp(".")) parts.Add(new Tok { K = K.Word, V = "" });
                }
                r.Add(new Tok { K = K.Name, Parts = parts, V = string.Join(".", parts.Select(p => p.V)), Line = t.Line });
            }
            else r.Add(t);
        }
        return r;
    }
}

class Node
{
    public Tok T; public List<Node> Kids; public bool Case;
    public bool Group => Kids != null && !Case;
}

// What a query rewrite found besides the SQL: assignment targets, a SELECT ... INTO table.
class Translated
{
    public string Sql = "";
    public List<string> Assign = new();
    public string Into;
    public HashSet<string> Vars = new(StringComparer.OrdinalIgnoreCase);
    public Dictionary<int, string> Hints = new(), Weak = new();
    public HashSet<string> Sources = new(StringComparer.OrdinalIgnoreCase);
    public bool Star;
}

class Translator
{
    readonly Engine eng;
    Translated cur;
    public Translator(Engine e) { eng = e; }

    static readonly HashSet<string> Keywords = new(StringComparer.OrdinalIgnoreCase) {
        "SELECT","FROM","WHERE","AND","OR","NOT","ON","AS","JOIN","INNER","LEFT","RIGHT","FULL","OUTER","CROSS","WHEN","THEN","ELSE","END","CASE",
        "IN","IS","LIKE","BETWEEN","ORDER","GROUP","BY","HAVING","SET","VALUES","INTO","UNION","ALL","DISTINCT","ASC","DESC","INSERT","UPDATE",
        "DELETE","EXISTS","TOP","WITH","OVER","PARTITION","ESCAPE","EXCEPT","INTERSECT","RETURN","DEFAULT","PRIMARY","KEY","REFERENCES","CHECK","UNIQUE",
        "CONSTRAINT","FOREIGN","CREATE","TABLE","VIEW","INDEX","DROP","ALTER","ADD","COLUMN","ROWS","RANGE","UNBOUNDED","PRECEDING","FOLLOWING","CURRENT","ROW","COLLATE","OFFSET","FETCH","NEXT","ONLY","PERCENT","TIES" };
    static readonly HashSet<string> Hints = new(StringComparer.OrdinalIgnoreCase) { "NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "READUNCOMMITTED", "READCOMMITTED", "XLOCK", "PAGLOCK", "NOWAIT", "SERIALIZABLE", "REPEATABLEREAD", "INDEX", "NOEXPAND", "FORCESEEK" };
    static readonly Dictionary<string, string> Funcs = new(StringComparer.OrdinalIgnoreCase) {
        ["isnull"] = "ifnull", ["len"] = "tsql_len", ["datalength"] = "tsql_datalength", ["getdate"] = "tsql_getdate", ["sysdatetime"] = "tsql_getdate",
        ["getutcdate"] = "tsql_getutcdate", ["charindex"] = "tsql_charindex", ["patindex"] = "tsql_patindex", ["substring"] = "substr", ["left"] = "tsql_left", ["right"] = "tsql_right",
        ["upper"] = "tsql_upper", ["lower"] = "tsql_lower", ["nchar"] = "char", ["char"] = "char", ["ascii"] = "unicode", ["space"] = "tsql_space",
        ["replicate"] = "tsql_replicate", ["str"] = "tsql_str", ["stuff"] = "tsql_stuff", ["reverse"] = "tsql_reverse", ["year"] = "tsql_year", ["month"] = "tsql_month",
        ["day"] = "tsql_day", ["newid"] = "tsql_newid", ["isnumeric"] = "tsql_isnumeric", ["isdate"] = "tsql_isdate", ["round"] = "tsql_round", ["ceiling"] = "tsql_ceiling",
        ["floor"] = "tsql_floor", ["power"] = "tsql_power", ["sqrt"] = "tsql_sqrt", ["sign"] = "tsql_sign", ["db_name"] = "tsql_dbname", ["schema_name"] = "tsql_schema", ["object_id"] = "tsql_object_id",
        ["user_name"] = "tsql_user", ["suser_sname"] = "tsql_user", ["suser_name"] = "tsql_user", ["host_name"] = "tsql_host", ["app_name"] = "tsql_app",
        ["scope_identity"] = "last_insert_rowid", ["ident_current"] = "tsql_ident_current", ["concat"] = "tsql_concat", ["count_big"] = "count",
        ["error_message"] = "tsql_error_message", ["error_number"] = "tsql_error_number", ["error_severity"] = "tsql_error_severity", ["error_state"] = "tsql_error_state",
        ["error_line"] = "tsql_error_line", ["error_procedure"] = "tsql_error_procedure", ["col_length"] = "tsql_col_length", ["objectproperty"] = "tsql_objectproperty", ["rtrim"] = "rtrim", ["ltrim"] = "ltrim",
        ["is_srvrolemember"] = "tsql_is_srvrolemember", ["eomonth"] = "tsql_eomonth", ["format"] = "tsql_format", ["quotename"] = "tsql_quotename", ["square"] = "tsql_square",
    };

    public static List<Node> Build(List<Tok> ts, int from, int to)
    {
        var root = new List<Node>(); var stack = new Stack<(List<Node> list, Node n)>();
        var curList = root;
        for (int i = from; i < to; i++)
        {
            var t = ts[i];
            if (t.IsOp("(") || t.Is("CASE"))
            {
                var n = new Node { T = t, Kids = new List<Node>(), Case = t.Is("CASE") };
                curList.Add(n); stack.Push((curList, n)); curList = n.Kids;
            }
            else if ((t.IsOp(")") && stack.Count > 0 && !stack.Peek().n.Case) || (t.Is("END") && stack.Count > 0 && stack.Peek().n.Case))
                curList = stack.Pop().list;
            else curList.Add(new Node { T = t });
        }
        return root;
    }

    public Translated Query(List<Tok> ts, int from, int to)
    {
        var keep = cur; var t = cur = new Translated();
        t.Sql = Emit(Build(ts, from, to), true);
        cur = keep; return t;
    }
    public string Expr(List<Tok> ts, int from, int to, Translated t)
    {
        var keep = cur; cur = t;
        var s = Emit(Build(ts, from, to), false);
        cur = keep; return s;
    }

    static bool IsHintGroup(Node n) => n.Group && n.Kids.Any(k => !k.Group && k.T.K == K.Word && Hints.Contains(k.T.V)) && n.Kids.All(k => k.Group || k.T.IsOp(",") || k.T.K == K.Num || (k.T.K == K.Word && Hints.Contains(k.T.V)));

    string Emit(List<Node> ns, bool top)
    {
        var pieces = new List<(string s, int k)>();
        string limit = null, alias = null;
        bool inList = false;
        bool itemStart = false;
        int item = 0, itemOps = 0, itemStartPiece = 0; string itemCast = null, itemWeak = null; bool listDone = false;
        void EndItem()
        {
            if (top && !listDone && itemOps == 1 && itemCast != null) cur.Hints[item] = itemCast;
            if (top && !listDone && itemOps == 1 && itemWeak != null) cur.Weak[item] = itemWeak;
            var ps = pieces.Skip(itemStartPiece).Where(p => p.s != ",").ToList();
            bool named = ps.Any(p => p.s.Equals("AS", StringComparison.OrdinalIgnoreCase) || p.s.StartsWith("AS \"")) || (ps.Count >= 2 && ps[^1].k == 0 && ps[^2].k == 0);
            bool col = ps.Count == 1 && (ps[0].s.EndsWith("*") || ps[0].k == 0) && (char.IsLetter(ps[0].s[0]) || ps[0].s[0] is '"' or '_' || ps[0].s.EndsWith("*")) && !ps[0].s.Contains('(');
            if (top && !listDone && !named && !col && ps.Count > 0) { pieces.Add(("AS \"\"", 3)); }
            // t.col keeps its name, so that ORDER BY col means this column, as SQL Server reads it.
            else if (top && !listDone && !named && col && !ps[0].s.EndsWith("*") && ps[0].s.LastIndexOf('.') is int dot && dot > 0) { var last = ps[0].s[(dot + 1)..]; pieces.Add(("AS " + (last.StartsWith("\"") ? last : "\"" + last + "\""), 3)); }
            item++; itemOps = 0; itemCast = itemWeak = null; itemStartPiece = pieces.Count;
        }
        for (int i = 0; i < ns.Count; i++)
        {
            var n = ns[i];
            Node next = i + 1 < ns.Count ? ns[i + 1] : null;
            if (inList && n.Kids != null) itemOps++;
            if (n.Case) { pieces.Add(("CASE " + Emit(n.Kids, false) + " END", 0)); itemStart = false; continue; }
            if (n.Group)
            {
                // A hint list after a table name, such as (NOLOCK), is dropped, so table hints
                // have no effect here, while SQL Server applies them to locking and plan choice.
                if (IsHintGroup(n) && i > 0 && !ns[i - 1].Group && !ns[i - 1].Case && (ns[i - 1].T.K is K.Name or K.QId || (ns[i - 1].T.K == K.Word && !Keywords.Contains(ns[i - 1].T.V)))) continue;
                pieces.Add(("(" + Emit(n.Kids, false) + ")", 0)); itemStart = false; continue;
            }
            var t = n.T;
            if (inList && itemStart && next != null && !next.Group && next.T.IsOp("=") && (t.K == K.Var || t.K == K.QId || t.K == K.Str || (t.K == K.Word && !Keywords.Contains(t.V))))
            {
                if (t.K == K.Var) { if (top) cur.Assign.Add(t.V); } else alias = t.V;
                i++; itemStart = false; continue;
            }
            itemStart = false;
            if (t.K == K.Word)
            {
                if (t.Is("TOP"))
                {
                    if (next != null) { limit = next.Group ? Emit(next.Kids, false) : next.T.V; i++; }
                    // TOP n PERCENT drops the limit entirely, so every row comes back, unlike SQL
                    // Server, which returns only that share of the rows.
                    if (i + 1 < ns.Count && ns[i + 1].T?.Is("PERCENT") == true) { i++; limit = null; }
                    // WITH TIES is skipped, so LIMIT stops at exactly n rows; SQL Server also
                    // returns the further rows that tie with the last one on the ORDER BY values.
                    if (i + 2 < ns.Count && ns[i + 1].T?.Is("WITH") == true && ns[i + 2].T?.Is("TIES") == true) i += 2;
                    itemStart = inList; continue;
                }
                if (t.Is("WITH") && next != null && IsHintGroup(next)) { i++; continue; }
                if (t.Is("SELECT")) { inList = true; itemStart = true; pieces.Add(("SELECT", 3)); itemStartPiece = pieces.Count; continue; }
                if (t.Is("DISTINCT") || t.Is("ALL")) { pieces.Add((t.V, 3)); itemStart = inList; if (inList) itemStartPiece = pieces.Count; continue; }
                if (inList && (t.Is("FROM") || t.Is("INTO") || t.Is("WHERE") || t.Is("UNION") || t.Is("GROUP") || t.Is("ORDER") || t.Is("EXCEPT") || t.Is("INTERSECT")))
                {
                    if (alias != null) { pieces.Add(("AS " + Quote(alias), 3)); alias = null; }
                    EndItem(); inList = false; listDone = true;
                    if (t.Is("INTO") && top && next != null) { cur.Into = NameText(next.T); i++; continue; }
                }
                if (t.Is("CURRENT_TIMESTAMP")) { pieces.Add(("tsql_getdate()", 0)); continue; }
                if (t.Is("APPLY") && i > 0 && !ns[i - 1].Group && ns[i - 1].T.Is("CROSS")) { pieces.Add(("JOIN", 3)); continue; }
            }
            if (t.IsOp(",") && inList)
            {
                if (alias != null) { pieces.Add(("AS " + Quote(alias), 3)); alias = null; }
                itemStart = true; EndItem(); pieces.Add((",", 3)); itemStartPiece = pieces.Count; continue;
            }
            if ((t.K == K.Word || t.K == K.Name || t.K == K.QId) && next != null && next.Group && !IsHintGroup(next) && (!Keywords.Contains(t.V) || t.Is("LEFT") || t.Is("RIGHT") || (t.Is("UPDATE") && i > 0)))
            {
                bool table = t.K == K.QId || t.V.Contains('#') || (i > 0 && !ns[i - 1].Group && !ns[i - 1].Case && (ns[i - 1].T.Is("INTO") || ns[i - 1].T.Is("INSERT") || ns[i - 1].T.Is("TABLE")));
                lastCast = lastWeak = null;
                pieces.Add((table ? (t.K == K.Name ? NameSql(t) : Quote(t.Last)) + " (" + Emit(next.Kids, false) + ")" : Call(t, next.Kids), 0)); i++;
                if (inList) { itemOps++; itemCast = lastCast; itemWeak = lastWeak ?? WeakType(t.Last); }
                continue;
            }
            if (inList && t.K == K.Op) itemOps++;
            switch (t.K)
            {
                case K.Word:
                    if (i > 0 && !ns[i - 1].Group && !ns[i - 1].Case && (ns[i - 1].T.Is("FROM") || ns[i - 1].T.Is("JOIN"))) cur.Sources.Add(t.V);
                    if (t.Is("sysdatabases")) { eng.Databases(); pieces.Add(("temp.\"sys_databases\"", 0)); break; }
                    pieces.Add((Keywords.Contains(t.V) ? t.V : Ident(t.V), Keywords.Contains(t.V) && !t.Is("NULL") ? 3 : 0)); break;
                case K.QId: pieces.Add((Quote(t.V), 0)); break;
                case K.Name:
                    if (i > 0 && !ns[i - 1].Group && !ns[i - 1].Case && (ns[i - 1].T.Is("FROM") || ns[i - 1].T.Is("JOIN"))) cur.Sources.Add(t.Last);
                    pieces.Add((NameSql(t), 0)); break;
                case K.Str:
                    bool asAlias = i > 0 && !ns[i - 1].Group && !ns[i - 1].Case && ns[i - 1].T.Is("AS");
                    pieces.Add(("'" + t.V.Replace("'", "''") + "'" + (asAlias ? "" : " COLLATE TSQL"), 0)); break;
                // A number compared with a function's result (SUBSTRING(StrDate, 6, 2) = 9) takes numeric affinity, so the text is converted as SQL Server does.
                case K.Num: pieces.Add((i >= 3 && ns[i - 1].T != null && ns[i - 1].T.K == K.Op && ns[i - 1].T.V is "=" or "<>" or "!=" or "<" or ">" or "<=" or ">=" && ns[i - 2].Group && ns[i - 3].T != null && ns[i - 3].T.K is K.Word or K.Name ? "CAST(" + t.V + " AS NUMERIC)" : t.V, 0)); break;
                case K.Blob: pieces.Add(("X'" + (t.V.Length % 2 == 1 ? "0" : "") + t.V + "'", 0)); break;
                case K.Var:
                    if (inList && t.V.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase)) { itemOps++; itemCast = "decimal(38,0)"; }
                    pieces.Add((VarSql(t.V), 0)); break;
                case K.Op:
                    pieces.Add((t.V == "!<" ? ">=" : t.V == "!>" ? "<=" : t.V, t.V == "+" ? 1 : t.V == "-" ? 2 : t.V is "*" or "/" or "%" ? 4 : 3)); break;
            }
        }
        if (alias != null) pieces.Add(("AS " + Quote(alias), 3));
        if (inList) EndItem();
        // a star is a select item of its own (SELECT *, a, *); a product (sl * dj) keeps the list's CAST types
        if (top && pieces.Where((p, k) => p.s == "*" && (k == 0 || pieces[k - 1].k == 3) || p.s.EndsWith(".*")).Any()) cur.Star = true;
        var s = Join(pieces);
        if (limit != null) s += " LIMIT " + limit;
        return s;
    }

    static string Join(List<(string s, int k)> ps)
    {
        var sb = new StringBuilder(); var seg = new List<(string s, int k)>();
        void Flush()
        {
            if (seg.Count == 0) return;
            bool plus = false, div = seg.Any(p => p.k == 4 && p.s == "/");
            for (int j = 1; j < seg.Count; j++) if (seg[j].k == 1 && seg[j - 1].k == 0) plus = true;
            if (!plus && !div) { foreach (var p in seg) sb.Append(p.s).Append(' '); seg.Clear(); return; }
            string acc = null, op = null; var term = new List<(string s, int k)>();
            void Term()
            {
                string t = null, gop = null, pend = "";
                foreach (var p in term)
                {
                    if (p.k == 4) gop = p.s;
                    else if (p.k != 0) pend += p.s + " ";
                    else { var x = pend + p.s; pend = ""; t = t == null ? x : gop == "/" ? $"tsql_div({t}, {x})" : $"({t}) {gop} {x}"; }
                }
                term.Clear(); t = (t ?? "") + (pend != "" ? " " + pend : "");
                acc = acc == null ? t : op == "+" ? $"tsql_add({acc}, {t})" : $"({acc}) - ({t})";
            }
            for (int j = 0; j < seg.Count; j++)
            {
                if ((seg[j].k == 1 || seg[j].k == 2) && j > 0 && seg[j - 1].k == 0 && term.Count > 0) { Term(); op = seg[j].s; }
                else term.Add(seg[j]);
            }
            Term();
            sb.Append(acc).Append(' '); seg.Clear();
        }
        foreach (var p in ps) { if (p.k == 3) { Flush(); sb.Append(p.s).Append(' '); } else { if (p.k == 0 && seg.Count > 0 && seg[^1].k == 0) Flush(); seg.Add(p); } }
        Flush();
        return sb.ToString().TrimEnd();
    }

    public static string Quote(string s) => "\"" + s.Replace("\"", "\"\"") + "\"";
    static readonly HashSet<string> SqliteReserved = new(StringComparer.OrdinalIgnoreCase) { "LIMIT", "NOTNULL", "ISNULL", "AUTOINCREMENT", "DEFERRABLE", "TO", "USING", "RETURNING", "NOTHING", "GLOB", "REGEXP", "MATCH" };
    static string Ident(string v) => v.Contains('#') || v.Contains('$') || SqliteReserved.Contains(v) ? Quote(v) : v;

    string VarSql(string v)
    {
        if (v.StartsWith("@@"))
        {
            string n = v[2..].ToLowerInvariant();
            cur.Vars.Add("@__" + n); return "@__" + n;
        }
        var tv = eng.TableVar(v);
        if (tv != null) return Quote(tv);
        v = v.ToLowerInvariant(); cur.Vars.Add(v); return v;
    }

    public static string NameText(Tok t) => t.K == K.Name ? string.Join(".", t.Parts.Select(p => p.V)) : t.V;

    // Multi-part names: dbo. goes, db.dbo.t attaches db, sys.objects and INFORMATION_SCHEMA.x are views of the stand-in.
    string NameSql(Tok t)
    {
        var parts = t.Parts.Select(p => p.V).ToList();
        // A four-part name loses its server part and is read as database.schema.object, where SQL
        // Server would query the linked server it names.
        if (parts.Count == 4) parts.RemoveAt(0);
        if ((parts.Count >= 2 && parts[^1].Equals("databases", StringComparison.OrdinalIgnoreCase) && parts[^2].Equals("sys", StringComparison.OrdinalIgnoreCase)) || parts[^1].Equals("sysdatabases", StringComparison.OrdinalIgnoreCase)) { eng.Databases(); return "temp.\"sys_databases\""; }
        if (parts.Count >= 2 && parts[0].Equals("tempdb", StringComparison.OrdinalIgnoreCase) && parts[^1].ToLowerInvariant() is "sysobjects" or "objects" or "tables") return "\"tempdb_sysobjects\"";
        if (parts.Count == 3 && (parts[1].Equals("sys", StringComparison.OrdinalIgnoreCase) || parts[1].Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase))) parts.RemoveAt(0);
        if (parts.Count == 3 && parts[0] != "" && parts[1] == "" && parts[2].StartsWith("sp_")) parts.RemoveAt(0);
        if (parts.Count == 3 && parts[0].Equals("dbo", StringComparison.OrdinalIgnoreCase)) parts.RemoveAt(0); // dbo.Table.Column
        if (parts.Count == 3)
        {
            var db = eng.AttachDb(parts[0]);
            parts = db == null ? new() { parts[2] } : new() { db, parts[2] };
        }
        if (parts.Count == 2 && (parts[0].Equals("dbo", StringComparison.OrdinalIgnoreCase) || parts[0] == "")) parts.RemoveAt(0);
        if (parts.Count == 2 && (parts[0].Equals("sys", StringComparison.OrdinalIgnoreCase) || parts[0].Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase)))
            return Quote(parts[0].ToLowerInvariant() + "_" + parts[1].ToLowerInvariant());
        return string.Join(".", parts.Select((p, i) => p == "*" ? "*" : i < parts.Count - 1 || t.Parts[^1].K == K.QId || p.Contains('#') || p.Contains('$') ? Quote(p) : p));
    }

    static List<List<Node>> Args(List<Node> kids)
    {
        var r = new List<List<Node>> { new() };
        foreach (var k in kids) { if (!k.Group && !k.Case && k.T.IsOp(",")) r.Add(new()); else r[^1].Add(k); }
        if (r.Count == 1 && r[0].Count == 0) r.Clear();
        return r;
    }

    public static string TypeText(List<Node> ns) => string.Concat(ns.Select(n => n.Group ? "(" + string.Join(",", Args(n.Kids).Select(a => TypeText(a))) + ")" : n.T.V));

    string lastCast, lastWeak;
    // The type SQL Server gives a function's result, for result columns that have no value to tell.
    static string WeakType(string fn) => fn.ToLowerInvariant() switch
    {
        "count" or "len" or "charindex" or "datediff" or "datepart" or "year" or "month" or "day" or "row_number" or "rank" or "patindex" => "int",
        "sum" or "avg" or "round" or "abs" => "float",
        "getdate" or "dateadd" or "sysdatetime" => "datetime",
        "isnull" or "coalesce" or "min" or "max" or "iif" or "nullif" => null,
        _ => "nvarchar"
    };
    string Call(Tok name, List<Node> kids)
    {
        var r = CallText(name, kids, out var cast, out var weak);
        lastCast = cast; lastWeak = weak;
        return r;
    }

    string CallText(Tok name, List<Node> kids, out string cast, out string weak)
    {
        cast = weak = null;
        string fn = name.Last;
        var args = Args(kids);
        if (name.K != K.Name && eng.RoutineKind(fn) is "IF" or "TF") return Quote(eng.Materialize(fn, args.Select(a => Emit(a, false)).ToList(), cur));
        if (name.K == K.Name && name.Parts.Count >= 2)
        {
            var kind = eng.RoutineKind(fn);
            if (kind == "FN" || (kind == null && !Funcs.ContainsKey(fn) && name.Parts.Count == 2 && name.Parts[0].V.Equals("dbo", StringComparison.OrdinalIgnoreCase))) return $"tsql_udf('{fn.Replace("'", "''")}'" + string.Concat(args.Select(a => ", " + Emit(a, false))) + ")";
            if (kind == "IF" || kind == "TF") return Quote(eng.Materialize(fn, args.Select(a => Emit(a, false)).ToList(), cur));
        }
        if (fn.ToLowerInvariant() is "scope_identity" or "ident_current") cast = "decimal(38,0)";
        if (fn.ToLowerInvariant() is "isnull" or "coalesce" && args.Count > 1 && args[^1].Count == 1 && args[^1][0].T is { } lt)
            weak = lt.K == K.Str ? "nvarchar" : lt.K == K.Num ? (lt.V.Contains('.') ? "float" : "int") : null;
        switch (fn.ToLowerInvariant())
        {
            case "string_split": return Quote(eng.Split(args.Select(a => Emit(a, false)).ToList(), cur));
            case "update": return $"tsql_updated('{TypeText(kids)}')";
            case "cast": case "try_cast":
                {
                    int at = kids.FindIndex(k => !k.Group && !k.Case && k.T.Is("AS"));
                    if (at < 0) break;
                    cast = TypeText(kids.Skip(at + 1).ToList());
                    return $"tsql_{(fn.Length > 4 ? "try_" : "")}convert('{cast}', {Emit(kids.Take(at).ToList(), false)})";
                }
            case "parse": case "try_parse":
                {
                    int at = kids.FindIndex(k => !k.Group && !k.Case && k.T.Is("AS")), us = kids.FindIndex(k => !k.Group && !k.Case && k.T.Is("USING"));
                    if (at < 0) break;
                    cast = TypeText(kids.Skip(at + 1).Take((us < 0 ? kids.Count : us) - at - 1).ToList());
                    return $"tsql_parse('{cast}', {Emit(kids.Take(at).ToList(), false)}, {(us < 0 ? "NULL" : Emit(kids.Skip(us + 1).ToList(), false))}, {(fn.Length > 5 ? 1 : 0)})";
                }
            case "convert": case "try_convert":
                if (args.Count < 2) break;
                cast = TypeText(args[0]);
                return $"tsql_{(fn.Length > 7 ? "try_" : "")}convert('{cast}', {Emit(args[1], false)}" + (args.Count > 2 ? ", " + Emit(args[2], false) : "") + ")";
            case "dateadd": case "datediff": case "datepart": case "datename":
                if (args.Count < 2) break;
                return $"tsql_{fn.ToLowerInvariant()}('{TypeText(args[0]).ToLowerInvariant()}'" + string.Concat(args.Skip(1).Select(a => ", " + Emit(a, false))) + ")";
        }
        string mapped = Funcs.TryGetValue(fn, out var m) ? m : name.K == K.Name ? NameSql(name) : fn;
        return mapped + "(" + (args.Count == 0 && kids.Count == 1 ? Emit(kids, false) : string.Join(", ", args.Select(a => Emit(a, false)))) + ")";
    }
}
