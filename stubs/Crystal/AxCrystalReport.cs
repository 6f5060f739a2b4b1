// Stands in for the Crystal Reports OCX control (AxCrystal.AxCrystalReport) and its enums (Crystal.*).
// The .rpt files are not here: Action = 1 runs the report's query (SQLQuery, else the stored procedure named
// in DataFiles(0) with StoredProcParam, else a simple selection formula as a WHERE on its table) on the database
// named by Connect and shows the rows in a preview window that can print them.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Crystal
{
    public enum WindowStateConstants { crptNormal = 0, crptMinimized = 1, crptMaximized = 2 }
}

namespace AxCrystal
{
    // Numbered string slots (Formulas(n), DataFiles(n), ...).
    public class CrystalSlots
    {
        internal readonly SortedDictionary<int, string> Items = new SortedDictionary<int, string>();
        public string this[int index]
        {
            get => Items.TryGetValue(index, out var s) ? s : "";
            set => Items[index] = value ?? "";
        }
    }

    public class AxCrystalReport : Control, ISupportInitialize
    {
        public AxHost.State OcxState { get; set; }
        public string ReportFileName { get; set; } = "";
        public string Connect { get; set; } = "";
        public string SQLQuery { get; set; } = "";
        public string SelectionFormula { get; set; } = "";
        public string WindowTitle { get; set; } = "";
        public string ReportTitle { get; set; } = "";
        public string LastErrorString { get; private set; } = "";
        public bool WindowShowPrintSetupBtn { get; set; }
        public Crystal.WindowStateConstants WindowState { get; set; }
        public short ReportLatestPage { get; private set; }
        public CrystalSlots Formulas { get; } = new CrystalSlots();
        public CrystalSlots StoredProcParam { get; } = new CrystalSlots();
        public CrystalSlots DataFiles { get; } = new CrystalSlots();
        public CrystalSlots SortFields { get; } = new CrystalSlots();
        PrinterSettings printer = new PrinterSettings();

        public AxCrystalReport() { Visible = false; }
        public void BeginInit() { }
        public void EndInit() { }

        public string get_Formulas(short index) => Formulas[index];
        public void set_Formulas(short index, string value) => Formulas[index] = value;
        public string get_StoredProcParam(short index) => StoredProcParam[index];
        public void set_StoredProcParam(short index, string value) => StoredProcParam[index] = value;
        public string get_DataFiles(short index) => DataFiles[index];
        public void set_DataFiles(short index, string value) => DataFiles[index] = value;

        // The data files come from the .rpt, which is not here: the ones set by the caller stay.
        public void RetrieveDataFiles() { }

        /// <summary>
        /// Clears only the text properties and the numbered slots; WindowState,
        /// WindowShowPrintSetupBtn and the chosen printer keep their values, whereas the control's
        /// Reset restores every property to its default.
        /// </summary>
        public void Reset()
        {
            ReportFileName = Connect = SQLQuery = SelectionFormula = WindowTitle = ReportTitle = LastErrorString = "";
            foreach (var s in new[] { Formulas, StoredProcParam, DataFiles, SortFields }) s.Items.Clear();
        }

        public void PrinterSelect()
        {
            using (var d = new PrintDialog { PrinterSettings = printer }) d.ShowDialog();
        }

        public int Action { set { if (value == 1) PrintReport(); } }

        /// <summary>
        /// Gives 1 for any failed query rather than a Crystal error number, and always opens a
        /// preview window; Formulas never reach the query and only appear as heading lines there.
        /// </summary>
        public short PrintReport()
        {
            LastErrorString = "";
            var args = new List<object>();
            string sql = BuildQuery(args);
            var table = new DataTable();
            if (sql != "")
                try { Fill(sql, args, table); } catch (Exception ex) { LastErrorString = ex.Message; }
            var info = new List<string> { ReportFileName };
            if (ReportTitle != "") info.Add(ReportTitle);
            info.AddRange(Formulas.Items.Values.Where(f => f != ""));
            if (sql == "") info.Add(SelectionFormula);
            else if (table.Columns.Count == 0) info.Add(sql);
            if (LastErrorString != "") info.Add(LastErrorString);
            // Pages count the heading lines, the column line and the rows at RowsPerPage lines
            // each, not pages of a report layout: 3 heading lines and 100 rows give (3 + 1 + 100 +
            // 39) / 40 = 3.
            ReportLatestPage = (short)((info.Count + 1 + table.Rows.Count + RowsPerPage - 1) / RowsPerPage);
            ShowPreview(info, table);
            return (short)(LastErrorString == "" ? 0 : 1);
        }

        // One "{table.field} op value" term of a selection formula.
        const string Term = @"\{(\w+)\.(\w+)\}\s*(=|<>|>=|<=|>|<)\s*(?:'([^']*)'|""([^""]*)""|(-?[\d.]+))";

        // The query the report would run, new SQL taking its values as parameters @p0, @p1, ...
        string BuildQuery(List<object> args)
        {
            // When neither SQLQuery, DataFiles(0) nor a translatable selection formula gives a
            // query, nothing runs and the preview shows the formula text over an empty grid,
            // unlike the control, which runs any report.
            if (SQLQuery.Trim() != "") return SQLQuery;
            string file = DataFiles[0];
            if (file != "")
            {
                args.AddRange(StoredProcParam.Items.Values);
                return "EXEC " + file.Split(';')[0] + " " + string.Join(", ", args.Select((v, i) => "@p" + i));
            }
            // Only formulas made of such terms joined by And/Or are translated into a WHERE on their one table.
            if (!Regex.IsMatch(SelectionFormula, @"^\s*" + Term + @"(\s+(and|or)\s+" + Term + @")*\s*$", RegexOptions.IgnoreCase)) return "";
            var terms = Regex.Matches(SelectionFormula, Term).Cast<Match>().ToList();
            if (terms.Select(m => m.Groups[1].Value.ToUpperInvariant()).Distinct().Count() != 1) return "";
            var where = new System.Text.StringBuilder();
            for (int i = 0; i < terms.Count; i++)
            {
                var g = terms[i].Groups;
                args.Add(!g[6].Success ? (g[4].Success ? g[4].Value : g[5].Value) : long.TryParse(g[6].Value, out var n) ? n : (object)double.Parse(g[6].Value, System.Globalization.CultureInfo.InvariantCulture));
                if (i > 0) where.Append(" " + SelectionFormula.Substring(terms[i - 1].Index + terms[i - 1].Length, terms[i].Index - terms[i - 1].Index - terms[i - 1].Length).Trim().ToUpperInvariant() + " ");
                where.Append("[" + g[2].Value + "] " + g[3].Value + " @p" + i);
            }
            // SortFields are applied only on this path; a report driven by SQLQuery or a stored
            // procedure ignores them, unlike the control.
            var order = SortFields.Items.Values.Select(f => Regex.Match(f, @"^([+-])\{\w+\.(\w+)\}$")).Where(m => m.Success)
                .Select(m => "[" + m.Groups[2].Value + "]" + (m.Groups[1].Value == "-" ? " DESC" : "")).ToList();
            return "SELECT * FROM " + terms[0].Groups[1].Value + " WHERE " + where + (order.Any() ? " ORDER BY " + string.Join(", ", order) : "");
        }

        // Connect is "DSN=...;DSQ=database;UID=...;PWD=..." (or "Driver=..."): ODBC first, else SqlClient to the same server.
        void Fill(string sql, List<object> args, DataTable table)
        {
            var parts = Connect.Split(';').Select(p => p.Split(new[] { '=' }, 2)).Where(p => p.Length == 2)
                .GroupBy(p => p[0].Trim().ToUpperInvariant()).ToDictionary(g => g.Key, g => g.First()[1].Trim());
            string Get(string k) => parts.TryGetValue(k, out var v) ? v : "";
            Exception odbcError;
            try
            {
                string odbc = Connect + (Get("DSQ") != "" && Get("DATABASE") == "" ? ";Database=" + Get("DSQ") : "");
                using (var cn = new OdbcConnection(odbc)) { Run(cn, args.Count > 0 ? Regex.Replace(sql, @"@p\d+", "?") : sql, args, table); return; }
            }
            catch (Exception ex) { odbcError = ex; }
            if (Get("DSN") == "" && Get("SERVER") == "") throw odbcError;
            var b = new SqlConnectionStringBuilder { DataSource = Get("SERVER") != "" ? Get("SERVER") : Get("DSN"), InitialCatalog = Get("DSQ") != "" ? Get("DSQ") : Get("DATABASE") };
            if (Get("UID") != "") { b.UserID = Get("UID"); b.Password = Get("PWD"); } else b.IntegratedSecurity = true;
            using (var cn = new SqlConnection(b.ConnectionString)) Run(cn, sql, args, table);
        }

        static void Run(DbConnection cn, string sql, List<object> args, DataTable table)
        {
            cn.Open();
            using (var cmd = cn.CreateCommand())
            {
                cmd.CommandText = sql;
                for (int i = 0; i < args.Count; i++)
                {
                    var p = cmd.CreateParameter();
                    p.ParameterName = "@p" + i;
                    p.Value = args[i];
                    cmd.Parameters.Add(p);
                }
                using (var r = cmd.ExecuteReader()) table.Load(r);
            }
        }

        const int RowsPerPage = 40;

        void ShowPreview(List<string> info, DataTable table)
        {
            var form = new Form { Text = WindowTitle != "" ? WindowTitle : ReportFileName, RightToLeft = RightToLeft.Yes, Width = 900, Height = 600 };
            if (WindowState == Crystal.WindowStateConstants.crptMaximized) form.WindowState = FormWindowState.Maximized;
            if (WindowState == Crystal.WindowStateConstants.crptMinimized) form.WindowState = FormWindowState.Minimized;
            var text = new TextBox { Multiline = true, ReadOnly = true, Dock = DockStyle.Top, Height = 80, ScrollBars = ScrollBars.Vertical, Text = string.Join(Environment.NewLine, info) };
            var grid = new DataGridView { Dock = DockStyle.Fill, DataSource = table, ReadOnly = true, AllowUserToAddRows = false };
            var bar = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 32 };
            var print = new Button { Text = "چاپ", AutoSize = true };
            print.Click += (s, e) => Print(form.Text, info, table);
            bar.Controls.Add(print);
            if (WindowShowPrintSetupBtn)
            {
                var setup = new Button { Text = "تنظیم چاپگر", AutoSize = true };
                setup.Click += (s, e) => PrinterSelect();
                bar.Controls.Add(setup);
            }
            form.Controls.Add(grid);
            form.Controls.Add(text);
            form.Controls.Add(bar);
            form.Show();
        }

        // Prints the heading lines and then the rows, RowsPerPage lines a page.
        void Print(string title, List<string> info, DataTable table)
        {
            var lines = new List<string>(info) { string.Join(" | ", table.Columns.Cast<DataColumn>().Select(c => c.ColumnName)) };
            lines.AddRange(table.Rows.Cast<DataRow>().Select(r => string.Join(" | ", r.ItemArray.Select(v => Convert.ToString(v)))));
            int next = 0;
            using (var doc = new PrintDocument { PrinterSettings = printer, DocumentName = title })
            using (var font = new Font("Tahoma", 9))
            {
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    for (int n = 0; next < lines.Count && n < RowsPerPage; n++, next++, y += font.GetHeight(e.Graphics))
                        e.Graphics.DrawString(lines[next], font, Brushes.Black, e.MarginBounds.Left, y);
                    e.HasMorePages = next < lines.Count;
                };
                doc.Print();
            }
        }
    }
}

// Namespace a form imports without using anything from it.
namespace AxInterop.Crystal { internal static class Imported { } }
