// Stand-in for DevExpress.XtraPivotGrid, XtraCharts, XtraReports, DashboardWin/DashboardCommon and DataAccess: each holds what it is given and shows it as a table.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraPrinting
{
    internal static class Rows
    {
        // the columns and rows of any data source
        public static (string[] cols, List<object[]> rows) Read(object ds, string member = "")
        {
            if (ds == null) return (new string[0], new List<object[]>());
            if (ds is DataSet set && string.IsNullOrEmpty(member)) ds = set.Tables.Count > 0 ? set.Tables[0] : null;
            var list = ds == null ? null : ListBindingHelper.GetList(ds, member ?? "") as IEnumerable;
            if (list == null) return (new string[0], new List<object[]>());
            var ps = ListBindingHelper.GetListItemProperties(list).Cast<PropertyDescriptor>().ToList();
            var rows = new List<object[]>();
            if (list != null) foreach (var item in list) rows.Add(ps.Select(p => { try { return p.GetValue(item); } catch (Exception) { return null; } }).ToArray());
            return (ps.Select(p => p.DisplayName).ToArray(), rows);
        }
        public static string Text(object v) => v == null || v is DBNull ? "" : v is IFormattable f && !(v is DateTime) && !(v is int) && !(v is long) ? f.ToString("#,0.##", null) : v.ToString();
    }
}

namespace DevExpress.XtraPivotGrid
{
    public enum PivotArea { RowArea, ColumnArea, FilterArea, DataArea }
    public enum PivotGroupInterval { Default, Date, DateDay, DateDayOfWeek, DateDayOfYear, DateWeekOfMonth, DateWeekOfYear, DateMonth, DateQuarter, DateYear, YearAge, MonthAge, WeekAge, DayAge, Alphabetical, Numeric, Hour, Custom, Minute, Second, DateMonthYear, DateQuarterYear, DateHour, DateHourMinute, DateHourMinuteSecond }
    public enum PivotSummaryType { Count, Sum, Min, Max, Average, StdDev, StdDevp, Var, Varp, Custom }
    [Flags] public enum FilterPopupToolbarButtons { None = 0, ShowOnlyAvailableItems = 1, ShowNewValues = 2, IncrementalSearch = 4, MultiSelection = 8, RadioMode = 16, InvertFilter = 32, All = 63 }
    public class PivotGridFieldOptions { public bool AllowEdit { get; set; } = true; public bool AllowRunTimeSummaryChange { get; set; } public bool ShowUnboundExpressionMenu { get; set; } public bool AllowDrag { get; set; } = true; public bool AllowFilter { get; set; } = true; public bool AllowSort { get; set; } = true; public bool ShowGrandTotal { get; set; } = true; }
    public class PivotGridFieldBase : Component
    {
        public static FormatInfo DefaultDecimalFormat { get; } = new FormatInfo();
        public string FieldName { get; set; } = ""; public string Name { get; set; }
        PivotArea area = PivotArea.FilterArea; int areaIndex = -1; bool visible = true; string caption = "";
        public string Caption { get => caption; set { caption = value; Owner?.FieldChanged(); } }
        internal PivotGridControl Owner;
        public PivotArea Area { get => area; set { area = value; Owner?.FieldChanged(); } }
        public int AreaIndex { get => areaIndex; set { areaIndex = value; Owner?.FieldChanged(); } }
        public bool Visible { get => visible; set { visible = value; Owner?.FieldChanged(); } }
        public int Width { get; set; } = 100;
        public PivotSummaryType SummaryType { get; set; } = PivotSummaryType.Sum; public PivotGroupInterval GroupInterval { get; set; } public UnboundColumnType UnboundType { get; set; } public string UnboundExpression { get; set; }
        public FormatInfo ValueFormat { get; } = new FormatInfo(); public FormatInfo CellFormat { get; } = new FormatInfo(); public FormatInfo TotalValueFormat { get; } = new FormatInfo(); public FormatInfo GrandTotalCellFormat { get; } = new FormatInfo();
        public PivotGridFieldOptions Options { get; } = new PivotGridFieldOptions(); public object Tag { get; set; }
        public string DisplayCaption => string.IsNullOrEmpty(Caption) ? FieldName : Caption;
    }
    public class PivotGridField : PivotGridFieldBase
    {
        public PivotGridField() { }
        public PivotGridField(string field, PivotArea area) { FieldName = field; Caption = field; Area = area; }
        public new static FormatInfo DefaultDecimalFormat => PivotGridFieldBase.DefaultDecimalFormat;
    }
    public class PivotGridFieldCollection : List<PivotGridField>
    {
        readonly PivotGridControl owner; internal PivotGridFieldCollection(PivotGridControl o) { owner = o; }
        public new void Add(PivotGridField f) { f.Owner = owner; base.Add(f); owner.RefreshData(); }
        public PivotGridField Add(string field, PivotArea area) { var f = new PivotGridField(field, area); Add(f); return f; }
        public void AddRange(PivotGridField[] f) { foreach (var x in f) x.Owner = owner; base.AddRange(f); owner.RefreshData(); }
        public new void Clear() { base.Clear(); owner.RefreshData(); }
        public PivotGridField this[string name] => this.FirstOrDefault(f => f.FieldName == name || f.Name == name);
    }
    public class PivotOptions
    {
        public bool ApplyBestFitOnFieldDragging { get; set; } public int LoadingPanelDelay { get; set; } public bool UseAsyncMode { get; set; } public bool AllowEdit { get; set; } = true; public bool DeferredUpdates { get; set; }
        public Customization.CustomizationFormStyle CustomizationFormStyle { get; set; } public bool CaseSensitive { get; set; } public string Caption { get; set; } public FilterPopupToolbarButtons ToolbarButtons { get; set; }
        public DefaultBoolean PrintFilterHeaders { get; set; } public bool UsePrintAppearance { get; set; } public VerticalContentSplitting VerticalContentSplitting { get; set; }
        public DevExpress.XtraGrid.Views.Base.PageSettings PageSettings { get; } = new DevExpress.XtraGrid.Views.Base.PageSettings();
        public bool ShowColumnGrandTotals { get; set; } = true; public bool ShowRowGrandTotals { get; set; } = true; public bool ShowFilterHeaders { get; set; } = true; public bool ShowDataHeaders { get; set; } = true;
    }

    // a pivot: rows grouped by the row and column fields, data fields summed
    public class PivotGridControl : UserControl, ISupportInitialize, ITable
    {
        readonly DataGridView table = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, RowHeadersVisible = false };
        object dataSource; string filter = "";
        public PivotGridControl()
        {
            Fields = new PivotGridFieldCollection(this); Controls.Add(table);
            table.ContextMenuStrip = new ContextMenuStrip(); table.ContextMenuStrip.Opening += (s, e) => FieldMenu(table.ContextMenuStrip);
        }
        public object DataSource { get => dataSource; set { dataSource = value; RefreshData(); } }
        public string DataMember { get; set; }
        public PivotGridFieldCollection Fields { get; }
        public string ActiveFilterString { get => filter; set { filter = value ?? ""; RefreshData(); } }
        public PivotOptions OptionsBehavior { get; } = new PivotOptions(); public PivotOptions OptionsCustomization { get; } = new PivotOptions(); public PivotOptions OptionsData { get; } = new PivotOptions();
        public PivotOptions OptionsDataField { get; } = new PivotOptions(); public PivotOptions OptionsFilterPopup { get; } = new PivotOptions(); public PivotOptions OptionsPrint { get; } = new PivotOptions(); public PivotOptions OptionsView { get; } = new PivotOptions();
        public DevExpress.XtraGrid.Views.Base.ViewAppearances Appearance { get; } = new DevExpress.XtraGrid.Views.Base.ViewAppearances();
        public DevExpress.XtraGrid.Views.Base.ViewAppearances AppearancePrint { get; } = new DevExpress.XtraGrid.Views.Base.ViewAppearances();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public string VisualStyle { get; set; }
        public bool IsPrintingAvailable => true;
        public void BeginInit() { } public void EndInit() => RefreshData();
        int updating;
        internal void FieldChanged() { if (updating == 0) RefreshData(); }
        public void BeginUpdate() => updating++; public void EndUpdate() { updating = Math.Max(0, updating - 1); RefreshData(); }
        public void SetDataSourceAsync(object ds) => DataSource = ds;
        public void RetrieveFields() { updating++; Fields.Clear(); foreach (var c in Rows.Read(dataSource, DataMember).cols) Fields.Add(new PivotGridField(c, PivotArea.FilterArea)); updating--; RefreshData(); }
        /// <summary>
        /// An empty body, so nothing opens here, whereas PivotGridControl opens the expression
        /// editor dialog for the field.
        /// </summary>
        public void ShowUnboundExpressionEditor(PivotGridField f) { }
        public void BestFit() => table.AutoResizeColumns();
        public void ShowCustomization() => FieldMenu(table.ContextMenuStrip);
        void FieldMenu(ContextMenuStrip m)
        {
            m.Items.Clear();
            foreach (var f in Fields)
            {
                var item = new ToolStripMenuItem(f.DisplayCaption);
                foreach (PivotArea a in Enum.GetValues(typeof(PivotArea))) { var area = a; var sub = new ToolStripMenuItem(a.ToString()) { Checked = f.Area == a }; sub.Click += (s, e) => { f.Area = area; f.AreaIndex = Fields.Count(x => x.Area == area); RefreshData(); }; item.DropDownItems.Add(sub); }
                m.Items.Add(item);
            }
        }
        (string[] cols, List<object[]> rows) Compute()
        {
            var (names, rows) = Rows.Read(dataSource, DataMember);
            int Idx(PivotGridField f) => Array.IndexOf(names, f.FieldName);
            var keys = Fields.Where(f => f.Visible && (f.Area == PivotArea.RowArea || f.Area == PivotArea.ColumnArea) && Idx(f) >= 0).OrderBy(f => f.Area).ThenBy(f => f.AreaIndex).ToList();
            var data = Fields.Where(f => f.Visible && f.Area == PivotArea.DataArea && Idx(f) >= 0).OrderBy(f => f.AreaIndex).ToList();
            // With no visible row, column or data field that matches a source column, the raw rows
            // are shown as a flat list, restricted to the listed fields when there are any.
            // PivotGridControl instead shows no data cells until fields are placed in areas.
            if (keys.Count == 0 && data.Count == 0)
            {
                var shown = Fields.Count > 0 ? Fields.Where(f => Idx(f) >= 0).ToList() : null;
                return shown == null ? (names, rows) : (shown.Select(f => f.DisplayCaption).ToArray(), rows.Select(r => shown.Select(f => r[Idx(f)]).ToArray()).ToList());
            }
            // Row-area and column-area fields both become keys of one output row per distinct
            // combination, ordered by their joined text. Unlike the pivot grid, column-area values
            // are not spread across columns, and no subtotals are built.
            var groups = rows.GroupBy(r => string.Join("\u0001", keys.Select(k => Rows.Text(r[Idx(k)])))).OrderBy(g => g.Key);
            var res = new List<object[]>();
            foreach (var g in groups)
                res.Add(keys.Select(k => g.First()[Idx(k)]).Concat(data.Select(d => Summary(d, g.Select(r => r[Idx(d)]).ToList()))).ToArray());
            // Only one grand-total row is added, and only when there are data fields.
            // ShowRowGrandTotals and ShowColumnGrandTotals are never read.
            if (data.Count > 0) res.Add(keys.Select((k, i) => (object)(i == 0 ? "Grand Total" : "")).Concat(data.Select(d => Summary(d, rows.Select(r => r[Idx(d)]).ToList()))).ToArray());
            return (keys.Concat(data).Select(f => f.DisplayCaption).ToArray(), res);
        }
        static object Summary(PivotGridField f, List<object> vals)
        {
            var v = vals.Where(x => x != null && !(x is DBNull)).ToList();
            if (f.SummaryType == PivotSummaryType.Count) return v.Count;
            var d = v.Select(x => { try { return Convert.ToDecimal(x); } catch (Exception) { return 0m; } }).ToList();
            if (d.Count == 0) return null;
            // StdDev, StdDevp, Var, Varp and Custom fall to the default branch and give a plain
            // sum, and a value that fails to convert counts as 0. The pivot grid computes
            // deviations and variances, and for Custom raises its custom-summary event.
            switch (f.SummaryType) { case PivotSummaryType.Min: return d.Min(); case PivotSummaryType.Max: return d.Max(); case PivotSummaryType.Average: return d.Average(); default: return d.Sum(); }
        }
        public void RefreshData()
        {
            if (updating > 0) return;
            var (cols, rows) = Compute();
            table.Columns.Clear();
            foreach (var c in cols) table.Columns.Add(c, c);
            foreach (var r in rows) table.Rows.Add(r.Select(Rows.Text).Cast<object>().ToArray());
        }
        string ITable.Title => Text;
        string[] ITable.TableHeaders() => Compute().cols;
        IEnumerable<string[]> ITable.TableRows() => Compute().rows.Select(r => r.Select(Rows.Text).ToArray());
        Table Snapshot() => Table.Of(this);
        public void ShowPrintPreview() => PrintPreview.Show(Snapshot());
        public void ShowRibbonPrintPreview() => ShowPrintPreview();
        /// <summary>
        /// Opens a preview of the table instead of sending the pivot to the printer as
        /// PivotGridControl.Print does.
        /// </summary>
        public void Print() => PrintPreview.Show(Snapshot());
        public void ExportToXlsx(string p) => Exporter.Write(p, Snapshot(), "xlsx");
        public void ExportToXls(string p) => Exporter.Write(p, Snapshot(), "xls");
        public void ExportToPdf(string p) => Exporter.Write(p, Snapshot(), "pdf");
        public void ExportToHtml(string p) => Exporter.Write(p, Snapshot(), "html");
        public void ExportToCsv(string p) => Exporter.Write(p, Snapshot(), "csv");
        public void ExportToText(string p) => Exporter.Write(p, Snapshot(), "txt");
        // layout: each field's area, index and visibility
        XDocument Layout() => new XDocument(new XElement("Pivot", new XAttribute("Filter", filter), Fields.Select(f => new XElement("Field", new XAttribute("FieldName", f.FieldName), new XAttribute("Caption", f.Caption ?? ""), new XAttribute("Area", f.Area), new XAttribute("AreaIndex", f.AreaIndex), new XAttribute("Visible", f.Visible), new XAttribute("SummaryType", f.SummaryType)))));
        void Restore(XDocument d)
        {
            foreach (var e in d.Root.Elements("Field"))
            {
                var f = Fields[(string)e.Attribute("FieldName")]; if (f == null) { f = new PivotGridField((string)e.Attribute("FieldName"), PivotArea.FilterArea) { Caption = (string)e.Attribute("Caption") }; AddField(f); }
                f.Area = (PivotArea)Enum.Parse(typeof(PivotArea), (string)e.Attribute("Area")); f.AreaIndex = (int)e.Attribute("AreaIndex"); f.Visible = (bool)e.Attribute("Visible"); f.SummaryType = (PivotSummaryType)Enum.Parse(typeof(PivotSummaryType), (string)e.Attribute("SummaryType"));
            }
            filter = (string)d.Root.Attribute("Filter") ?? ""; RefreshData();
        }
        void AddField(PivotGridField f) => Fields.Add(f);
        public void SaveLayoutToXml(string path) => Layout().Save(path);
        /// <summary>
        /// The layout-options argument is ignored. Every field's area, index, visibility and
        /// summary type is written regardless.
        /// </summary>
        public void SaveLayoutToXml(string path, object o) => SaveLayoutToXml(path);
        public void SaveLayoutToStream(Stream s) => Layout().Save(s);
        public void SaveLayoutToStream(Stream s, object o) => SaveLayoutToStream(s);
        public void RestoreLayoutFromXml(string path) => Restore(XDocument.Load(path));
        public void RestoreLayoutFromXml(string path, object o) => RestoreLayoutFromXml(path);
        public void RestoreLayoutFromStream(Stream s) => Restore(XDocument.Load(s));
        public void RestoreLayoutFromStream(Stream s, object o) => RestoreLayoutFromStream(s);
    }
}
namespace DevExpress.XtraPivotGrid.Customization { public enum CustomizationFormStyle { Simple, Excel2007 } }
namespace DevExpress.XtraPivotGrid.Localization { }
namespace DevExpress.PivotGrid { } namespace DevExpress.PivotGrid.OLAP { } namespace DevExpress.PivotGrid.Criteria { }

namespace DevExpress.XtraCharts
{
    public enum ScaleType { Qualitative, Numerical, DateTime, Auto }
    public enum ViewType { Bar, Line, Pie, Area, Point, StackedBar, SideBySideBar }
    public enum ResolveOverlappingMode { None, Default, HideOverlapped, JustifyAroundPoint, JustifyAllAroundPoint }
    public class SeriesLabelBase : ISupportInitialize { public DefaultBoolean LineVisibility { get; set; } public ResolveOverlappingMode ResolveOverlappingMode { get; set; } public string TextPattern { get; set; } public bool Visible { get; set; } = true; public void BeginInit() { } public void EndInit() { } }
    public class SideBySideBarSeriesLabel : SeriesLabelBase { }
    public class PointOptions { public string Pattern { get; set; } public DevExpress.XtraCharts.PointView PointView { get; set; } }
    public enum PointView { Argument, Values, ArgumentAndValues, SeriesName }
    public class ChartTitle { public string Text { get; set; } public Font Font { get; set; } public Color TextColor { get; set; } public bool Visible { get; set; } = true; }
    public class Legend { public string Name { get; set; } public double MaxHorizontalPercentage { get; set; } = 100; public double MaxVerticalPercentage { get; set; } = 100; public bool Visible { get; set; } = true; }
    public class SeriesPoint { public SeriesPoint(object argument, params double[] values) { Argument = argument; Values = values; } public object Argument { get; } public double[] Values { get; } }
    public class Series
    {
        public Series() { } public Series(string name, ViewType view) { Name = name; View = view; }
        public string Name { get; set; } public ViewType View { get; set; } public ScaleType ArgumentScaleType { get; set; } public ScaleType ValueScaleType { get; set; }
        public SeriesLabelBase Label { get; set; } public string ArgumentDataMember { get; set; } public string[] ValueDataMembersSerializable { get; set; }
        public List<SeriesPoint> Points { get; } = new List<SeriesPoint>(); public bool Visible { get; set; } = true; public object DataSource { get; set; }
    }
    public class SeriesCollection : List<Series> { public void AddRange(Series[] s) => base.AddRange(s); }
    public class TitleCollection : List<ChartTitle> { public void AddRange(ChartTitle[] t) => base.AddRange(t); }

    // a chart shown as the table of its series (bound data, or the points of each series)
    public class ChartControl : UserControl, ISupportInitialize, ITable
    {
        readonly DataGridView table = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, RowHeadersVisible = false };
        readonly Label title = new Label { Dock = DockStyle.Top, AutoSize = false, Height = 20, TextAlign = ContentAlignment.MiddleCenter };
        object dataSource;
        public ChartControl() { Controls.Add(table); Controls.Add(title); }
        public object DataSource { get => dataSource; set { dataSource = value; RefreshData(); } }
        public SeriesCollection Series { get; } = new SeriesCollection();
        public Series[] SeriesSerializable { get => Series.ToArray(); set { Series.Clear(); if (value != null) Series.AddRange(value); } }
        public Series SeriesTemplate { get; } = new Series();
        public TitleCollection Titles { get; } = new TitleCollection();
        public Legend Legend { get; } = new Legend();
        public bool AutoBindingSettingsEnabled { get; set; } public bool AutoLayoutSettingsEnabled { get; set; }
        public string SeriesDataMember { get; set; } public string PivotGridDataSourceOptions { get; set; }
        public bool IsPrintingAvailable => true;
        public void BeginInit() { } public void EndInit() => RefreshData();
        /// <summary>
        /// No chart is drawn. The bound data source (or a pivot reached through ITable), or else
        /// the points of every series, is shown as a table, and series bindings such as
        /// ArgumentDataMember and ValueDataMembersSerializable are not read.
        /// </summary>
        public void RefreshData()
        {
            title.Text = string.Join(" - ", Titles.Select(t => t.Text)); title.Visible = Titles.Count > 0;
            var t = (ITable)this; table.Columns.Clear();
            foreach (var c in t.TableHeaders()) table.Columns.Add(c, c);
            if (table.Columns.Count > 0) foreach (var r in t.TableRows()) table.Rows.Add(r.Cast<object>().ToArray());
        }
        string ITable.Title => string.Join(" - ", Titles.Select(t => t.Text));
        string[] ITable.TableHeaders() => dataSource is ITable src ? src.TableHeaders() : dataSource != null ? Rows.Read(dataSource).cols : new[] { "Series", "Argument", "Value" };
        IEnumerable<string[]> ITable.TableRows() => dataSource is ITable src ? src.TableRows() : dataSource != null ? Rows.Read(dataSource).rows.Select(r => r.Select(Rows.Text).ToArray())
            : Series.SelectMany(s => s.Points.Select(p => new[] { s.Name, Rows.Text(p.Argument), string.Join(", ", p.Values) }));
        public void ShowPrintPreview() => PrintPreview.Show(Table.Of(this));
        public void ShowRibbonPrintPreview() => ShowPrintPreview();
        /// <summary>
        /// Opens a preview instead of printing as ChartControl.Print does.
        /// </summary>
        public void Print() => ShowPrintPreview();
        /// <summary>
        /// Hands Exporter the chart's table, not a rendered chart image. Every format other than
        /// Jpeg is asked for as png.
        /// </summary>
        public void ExportToImage(string path, System.Drawing.Imaging.ImageFormat f) => Exporter.Write(path, Table.Of(this), f == System.Drawing.Imaging.ImageFormat.Jpeg ? "jpg" : "png");
        public void ExportToPdf(string path) => Exporter.Write(path, Table.Of(this), "pdf");
        public void ExportToXlsx(string path) => Exporter.Write(path, Table.Of(this), "xlsx");
    }
}
namespace DevExpress.XtraCharts.Printing
{
    public enum PrintSizeMode { None, Stretch, Zoom }
    public class ChartPrinter
    {
        readonly ChartControl chart;
        public ChartPrinter(ChartControl c) { chart = c; }
        public PrintSizeMode SizeMode { get; set; }
        /// <summary>
        /// Both Initialize overloads and Release have empty bodies. CreateDetail writes the chart's
        /// table as text lines rather than drawing the chart.
        /// </summary>
        public void Initialize(PrintingSystemBase ps, LinkBase link) { }
        public void Initialize(PrintingSystemBase ps) { }
        public void CreateDetail(BrickGraphics g)
        {
            ITable t = chart; g.Lines.Add(t.Title); g.Lines.Add(string.Join("  ", t.TableHeaders()));
            foreach (var r in t.TableRows()) g.Lines.Add(string.Join("  ", r));
        }
        public void Release() { }
    }
}
namespace DevExpress.XtraCharts.Wizard
{
    public class ChartWizard
    {
        readonly ChartControl chart; public ChartWizard(object chart) { this.chart = chart as ChartControl; }
        /// <summary>
        /// Shows only a PropertyGrid over SeriesTemplate instead of the chart designer wizard. The
        /// chart is refreshed whatever the dialog result.
        /// </summary>
        public DialogResult ShowDialog()
        {
            using (var f = new Form { Text = "Chart", Width = 400, Height = 300, StartPosition = FormStartPosition.CenterParent })
            {
                f.Controls.Add(new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = chart?.SeriesTemplate });
                var r = f.ShowDialog(); chart?.RefreshData(); return r;
            }
        }
    }
}

namespace DevExpress.XtraReports.UI
{
    // a report: its data source's rows, paged
    public class XtraReport : Component, ITable
    {
        PrintingSystemBase ps;
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        public string Name { get; set; }
        public string DisplayName { get; set; }
        public bool Landscape { get; set; }
        public System.Drawing.Printing.PaperKind PaperKind { get; set; } = System.Drawing.Printing.PaperKind.A4;
        public System.Drawing.Printing.Margins Margins { get; set; } = new System.Drawing.Printing.Margins();
        public bool RightToLeft { get; set; }
        public int RowsPerPage { get; set; } = 30;
        public PrintingSystemBase PrintingSystem => ps ?? (ps = new DevExpress.XtraPrinting.PrintingSystem());
        public PageList Pages => PrintingSystem.Pages;
        public event EventHandler BeforePrint, AfterPrint;
        string ITable.Title => DisplayName ?? Name;
        string[] ITable.TableHeaders() => Rows.Read(DataSource, DataMember).cols;
        IEnumerable<string[]> ITable.TableRows() => Rows.Read(DataSource, DataMember).rows.Select(r => r.Select(Rows.Text).ToArray());
        public void CreateDocument()
        {
            BeforePrint?.Invoke(this, EventArgs.Empty);
            var t = Table.Of(this); var pages = new List<Table>();
            // Pages are cut into blocks of RowsPerPage data rows (at least 1, and one empty page
            // when there are no rows) instead of being laid out from report bands. For example, 65
            // rows at 30 per page give pages of 30, 30 and 5.
            for (int i = 0; i < t.Rows.Count || i == 0; i += Math.Max(1, RowsPerPage)) pages.Add(new Table(t.Title, t.Headers, t.Rows.Skip(i).Take(Math.Max(1, RowsPerPage)).ToList()));
            PrintingSystem.SetPages(pages);
            AfterPrint?.Invoke(this, EventArgs.Empty);
        }
        /// <summary>
        /// The background flag is ignored, and the document is always built synchronously.
        /// </summary>
        public void CreateDocument(bool buildInBackground) => CreateDocument();
        void Ready() { if (Pages.Count == 0) CreateDocument(); }
        public void ShowPreview() { Ready(); PrintingSystem.ShowPreview(); }
        public void ShowPreviewDialog() { Ready(); PrintingSystem.ShowPreviewDialog(); }
        public void ShowRibbonPreview() => ShowPreview();
        public void ShowRibbonPreviewDialog() => ShowPreviewDialog();
        public void Print() { Ready(); PrintingSystem.Print(); }
        /// <summary>
        /// The printer name is ignored; this goes through the same Print as the parameterless
        /// overload.
        /// </summary>
        public void Print(string printer) => Print();
        public DialogResult PrintDialog() { Ready(); return PrintingSystem.PrintDlg(); }
        public void ExportToPdf(string path) { Ready(); PrintingSystem.ExportToPdf(path); }
        public void ExportToXlsx(string path) { Ready(); PrintingSystem.ExportToXlsx(path); }
        public void ExportToXls(string path) { Ready(); PrintingSystem.ExportToXls(path); }
        public void ExportToHtml(string path) { Ready(); PrintingSystem.ExportToHtml(path); }
        public void ExportToImage(string path) { Ready(); PrintingSystem.ExportToImage(path); }
    }
    public class ReportPrintTool : IDisposable
    {
        readonly XtraReport report;
        public ReportPrintTool(XtraReport r) { report = r; }
        public PrintingSystemBase PrintingSystem => report.PrintingSystem;
        public void ShowPreview() => ShowPreview(false);
        public void ShowPreviewDialog() => ShowPreview(true);
        public void ShowRibbonPreview() => ShowPreview(false);
        public void ShowRibbonPreviewDialog() => ShowPreview(true);
        void ShowPreview(bool modal) { if (report.Pages.Count == 0) report.CreateDocument(); if (modal) report.PrintingSystem.ShowPreviewDialog(); else report.PrintingSystem.ShowPreview(); }
        public void Print() => report.Print();
        public void Print(string printer) => report.Print();
        public bool? PrintDialog() => report.PrintDialog() == DialogResult.OK;
        public void Dispose() { }
    }
}

namespace DevExpress.DashboardCommon
{
    // a dashboard: the XML it was loaded from and the names of its data sources
    public class Dashboard : IDisposable
    {
        XDocument xml;
        public string Title { get; set; }
        internal List<(string name, string component)> DataSources => xml?.Descendants().Where(e => e.Name.LocalName.EndsWith("DataSource") && (e.Attribute("Name") != null || e.Attribute("ComponentName") != null))
            .Select(e => ((string)e.Attribute("Name") ?? (string)e.Attribute("ComponentName"), (string)e.Attribute("ComponentName") ?? (string)e.Attribute("Name"))).Distinct().ToList() ?? new List<(string, string)>();
        internal event EventHandler Loaded;
        /// <summary>
        /// Only the XML and its Title are kept, and no dashboard items are modelled. Data sources
        /// are taken from any element whose name ends in DataSource and that has a Name or
        /// ComponentName.
        /// </summary>
        public void LoadFromXml(Stream s) { xml = XDocument.Load(s); Title = (string)xml.Root?.Element("Title")?.Attribute("Text") ?? Title; Loaded?.Invoke(this, EventArgs.Empty); }
        public void LoadFromXml(string path) { using (var s = File.OpenRead(path)) LoadFromXml(s); }
        public void SaveToXml(Stream s) => (xml ?? new XDocument(new XElement("Dashboard"))).Save(s);
        public void SaveToXml(string path) => (xml ?? new XDocument(new XElement("Dashboard"))).Save(path);
        public void Dispose() { }
    }
    public class DataLoadingEventArgs : EventArgs { public DataLoadingEventArgs(string name, string component) { DataSourceName = name; DataSourceComponentName = component; } public string DataSourceName { get; } public string DataSourceComponentName { get; } public object Data { get; set; } }
    public delegate void DataLoadingEventHandler(object sender, DataLoadingEventArgs e);
}
namespace DevExpress.Dashboard { } namespace DevExpress.Dashboard.Model { }
namespace DevExpress.DashboardWin
{
    using DevExpress.DashboardCommon;
    public class DashboardDataSourceOptions { public DevExpress.DataAccess.DocumentLoadingBehavior ObjectDataSourceLoadingBehavior { get; set; } }
    // shows each data source of its dashboard, as the DataLoading handlers supply it
    public class DashboardViewer : UserControl, ISupportInitialize
    {
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        Dashboard dashboard;
        public DashboardViewer() { Controls.Add(tabs); }
        public DashboardViewer(IContainer c) : this() { c?.Add(this); }
        public Dashboard Dashboard { get => dashboard; set { if (dashboard != null) dashboard.Loaded -= OnLoaded; dashboard = value; if (value != null) value.Loaded += OnLoaded; ReloadData(); } }
        public DashboardDataSourceOptions DataSourceOptions { get; } = new DashboardDataSourceOptions();
        /// <summary>
        /// Setting this loads nothing, whereas DashboardViewer loads the dashboard from the given
        /// file or type.
        /// </summary>
        public string DashboardSource { get; set; }
        public event DataLoadingEventHandler DataLoading;
        void OnLoaded(object s, EventArgs e) => ReloadData();
        public void BeginInit() { } public void EndInit() { }
        /// <summary>
        /// Each data source becomes a tab holding a plain grid of whatever a DataLoading handler
        /// put in Data (empty when none did), instead of the dashboard's items. Handlers run again
        /// on every reload.
        /// </summary>
        public void ReloadData()
        {
            tabs.TabPages.Clear(); if (dashboard == null) return;
            foreach (var (name, component) in dashboard.DataSources)
            {
                var e = new DataLoadingEventArgs(name, component); DataLoading?.Invoke(this, e);
                var page = new TabPage(name); var g = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false };
                var (cols, rows) = Rows.Read(e.Data);
                foreach (var c in cols) g.Columns.Add(c, c);
                foreach (var r in rows) g.Rows.Add(r.Select(Rows.Text).Cast<object>().ToArray());
                page.Controls.Add(g); tabs.TabPages.Add(page);
            }
        }
    }
}
