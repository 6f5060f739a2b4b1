// Stand-in for DevExpress.XtraGrid.Views.Base (BaseView, ColumnView): the view's rows (filter, sort, focus, edits, summaries) over the GridControl's data source.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraPrinting;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }
    public enum ScrollVisibility { Never, Always, Auto }
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }

    public abstract class BaseView : Component, ISupportInitialize, ITable
    {
        GridControl grid;
        public GridControl GridControl { get => grid; set { grid = value; } }
        public string Name { get; set; }
        public string ViewCaption { get; set; }
        public object Tag { get; set; }
        public ViewAppearances Appearance { get; } = new ViewAppearances();
        public ViewAppearances AppearancePrint { get; } = new ViewAppearances();
        public DevExpress.XtraPrinting.PrintingSystem PrintingSystem { get; } = new DevExpress.XtraPrinting.PrintingSystem();
        public bool IsPrintingAvailable => true;
        public bool IsVisible => grid != null && grid.MainView == this;
        /// <summary>
        /// Master-detail is not modelled: IsDetailView is always false and ParentView always null.
        /// </summary>
        public bool IsDetailView => false;
        public BaseView ParentView => null;
        public event EventHandler Click, DoubleClick, GotFocus, LostFocus, Layout, DataSourceChanged;
        public event KeyEventHandler KeyDown, KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event MouseEventHandler MouseDown, MouseUp, MouseMove, MouseWheel;
        public event PrintInitializeEventHandler PrintInitialize;
        internal void RaiseClick(MouseEventArgs e) => Click?.Invoke(this, e);
        internal void RaiseDoubleClick(MouseEventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        internal void RaiseKeyUp(KeyEventArgs e) => KeyUp?.Invoke(this, e);
        internal void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
        internal void RaiseMouse(int kind, MouseEventArgs e) { (kind == 0 ? MouseDown : kind == 1 ? MouseUp : kind == 2 ? MouseMove : MouseWheel)?.Invoke(this, e); }
        internal void RaiseFocus(bool got) => (got ? GotFocus : LostFocus)?.Invoke(this, EventArgs.Empty);
        protected void RaiseDataSourceChanged() => DataSourceChanged?.Invoke(this, EventArgs.Empty);
        protected void RaiseLayout() => Layout?.Invoke(this, EventArgs.Empty);
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public virtual void BeginUpdate() { }
        public virtual void EndUpdate() { }
        public virtual void BeginDataUpdate() { }
        public virtual void EndDataUpdate() { }
        public virtual void RefreshData() { }
        public virtual void LayoutChanged() => RaiseLayout();
        public virtual void Invalidate() { }
        public virtual void Focus() => grid?.Focus();
        public virtual void CopyToClipboard() { }
        // the list the view shows: a DataTable source gives its DefaultView (callers cast it to DataView, call AddNew)
        public object DataSource => grid?.DataSource is System.ComponentModel.IListSource s && !s.ContainsListCollection ? s.GetList() : grid?.DataSource;

        internal abstract string[] TableHeaders();
        internal abstract IEnumerable<string[]> TableRows();
        string ITable.Title => ViewCaption;
        string[] ITable.TableHeaders() => TableHeaders();
        IEnumerable<string[]> ITable.TableRows() => TableRows();
        internal Table Snapshot() { PrintInitialize?.Invoke(this, new PrintInitializeEventArgs(PrintingSystem)); return new Table(ViewCaption, TableHeaders(), TableRows().ToList()); }
        public void ShowPrintPreview() => PrintPreview.Show(Snapshot());
        public void ShowRibbonPrintPreview() => ShowPrintPreview();
        /// <summary>
        /// Print and PrintDialog only open a preview of the table. Neither one prints or shows a
        /// print dialog as the grid's view does.
        /// </summary>
        public void Print() => PrintPreview.Show(Snapshot());
        public void PrintDialog() => PrintPreview.Show(Snapshot());
        public void ExportToXlsx(string path) => Exporter.Write(path, Snapshot(), "xlsx");
        /// <summary>
        /// The export-options argument is ignored here and in every other overload that takes one.
        /// </summary>
        public void ExportToXlsx(string path, XlsxExportOptions o) => ExportToXlsx(path);
        public void ExportToXlsx(Stream s) => Exporter.Write(s, Snapshot(), "xlsx");
        public void ExportToXls(string path) => Exporter.Write(path, Snapshot(), "xls");
        public void ExportToXls(string path, XlsExportOptions o) => ExportToXls(path);
        public void ExportToPdf(string path) => Exporter.Write(path, Snapshot(), "pdf");
        public void ExportToPdf(string path, PdfExportOptions o) => ExportToPdf(path);
        public void ExportToHtml(string path, HtmlExportOptions o) => ExportToHtml(path);
        public void ExportToCsv(string path, CsvExportOptions o) => ExportToCsv(path);
        public void ExportToText(string path, TextExportOptions o) => ExportToText(path);
        public void ExportToHtml(string path) => Exporter.Write(path, Snapshot(), "html");
        /// <summary>
        /// Writes the HTML format rather than a single-file MHT archive as the grid does.
        /// </summary>
        public void ExportToMht(string path) => Exporter.Write(path, Snapshot(), "html");
        public void ExportToCsv(string path) => Exporter.Write(path, Snapshot(), "csv");
        public void ExportToText(string path) => Exporter.Write(path, Snapshot(), "txt");
        public void ExportToRtf(string path) => Exporter.Write(path, Snapshot(), "rtf");
        public void ExportToDocx(string path) => Exporter.Write(path, Snapshot(), "docx");
        public void ExportToDocx(string path, DocxExportOptions o) => ExportToDocx(path);
    }

    public class ViewAppearances : IEnumerable
    {
        public IEnumerator GetEnumerator() => GetType().GetProperties().Where(p => p.PropertyType == typeof(AppearanceObject)).Select(p => p.GetValue(this)).GetEnumerator();
        AppearanceObject A(ref AppearanceObject a) => a ?? (a = new AppearanceObject());
        AppearanceObject row, evenRow, oddRow, focusedRow, focusedCell, selectedRow, headerPanel, footerPanel, groupRow, groupPanel, groupFooter, filterPanel, preview, empty, viewCaption, bandPanel, headerFilterButton, headerArea,
            hideSelectionRow, rowHeaderArea, headerGroupLine, filterHeaderArea, fieldValue, fieldHeader, dataHeaderArea, customTotalCell, columnHeaderArea, cell, card, fieldCaption, fieldValueTotal, grandTotalCell, totalCell, lines, topNewRow, detailTip, groupButton, cardCaption, focusedCardCaption;
        public AppearanceObject Row => A(ref row); public AppearanceObject EvenRow => A(ref evenRow); public AppearanceObject OddRow => A(ref oddRow);
        public AppearanceObject FocusedRow => A(ref focusedRow); public AppearanceObject FocusedCell => A(ref focusedCell); public AppearanceObject SelectedRow => A(ref selectedRow);
        public AppearanceObject HeaderPanel => A(ref headerPanel); public AppearanceObject FooterPanel => A(ref footerPanel); public AppearanceObject GroupRow => A(ref groupRow);
        public AppearanceObject GroupPanel => A(ref groupPanel); public AppearanceObject GroupFooter => A(ref groupFooter); public AppearanceObject FilterPanel => A(ref filterPanel);
        public AppearanceObject Preview => A(ref preview); public AppearanceObject Empty => A(ref empty); public AppearanceObject ViewCaption => A(ref viewCaption);
        public AppearanceObject BandPanel => A(ref bandPanel); public AppearanceObject HeaderFilterButton => A(ref headerFilterButton); public AppearanceObject HeaderArea => A(ref headerArea);
        public AppearanceObject HideSelectionRow => A(ref hideSelectionRow); public AppearanceObject RowHeaderArea => A(ref rowHeaderArea); public AppearanceObject HeaderGroupLine => A(ref headerGroupLine);
        public AppearanceObject FilterHeaderArea => A(ref filterHeaderArea); public AppearanceObject FieldValue => A(ref fieldValue); public AppearanceObject FieldHeader => A(ref fieldHeader);
        public AppearanceObject DataHeaderArea => A(ref dataHeaderArea); public AppearanceObject CustomTotalCell => A(ref customTotalCell); public AppearanceObject ColumnHeaderArea => A(ref columnHeaderArea);
        public AppearanceObject Cell => A(ref cell); public AppearanceObject Card => A(ref card); public AppearanceObject FieldCaption => A(ref fieldCaption);
        public AppearanceObject FieldValueTotal => A(ref fieldValueTotal); public AppearanceObject GrandTotalCell => A(ref grandTotalCell); public AppearanceObject TotalCell => A(ref totalCell);
        public AppearanceObject Lines => A(ref lines); public AppearanceObject TopNewRow => A(ref topNewRow); public AppearanceObject DetailTip => A(ref detailTip);
        public AppearanceObject GroupButton => A(ref groupButton); public AppearanceObject CardCaption => A(ref cardCaption); public AppearanceObject FocusedCardCaption => A(ref focusedCardCaption);
    }

    public class ColumnView : BaseView
    {
        public const int InvalidRowHandle = GridControl.InvalidRowHandle;
        IList list; PropertyDescriptorCollection props; List<int> rows = new List<int>();
        readonly Dictionary<object, Dictionary<string, object>> unbound = new Dictionary<object, Dictionary<string, object>>();
        readonly HashSet<int> selected = new HashSet<int>();
        IBindingList watched; bool dirty = true, busy, syncing, scheduled;
        int focused = InvalidRowHandle, newIndex = -1, modifiedRow = InvalidRowHandle, updating;
        string findText = "", activeFilter = "";
        GridColumn focusedColumn;

        public ColumnView() { Columns = new GridColumnCollection(this); }
        internal virtual GridColumn NewColumn() => new GridColumn();
        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo => new GridColumnSortInfoCollection(this);
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        public ColumnViewOptionsView OptionsView { get; } = new ColumnViewOptionsView();
        public ColumnViewOptionsSelection OptionsSelection { get; } = new ColumnViewOptionsSelection();
        public ColumnViewOptionsFilter OptionsFilter { get; } = new ColumnViewOptionsFilter();
        public ColumnViewOptionsFind OptionsFind { get; } = new ColumnViewOptionsFind();
        public ColumnViewOptionsLayout OptionsLayout { get; } = new ColumnViewOptionsLayout();
        public ViewOptionsPrint OptionsPrint { get; } = new ViewOptionsPrint();
        public ViewOptionsClipboard OptionsClipboard { get; } = new ViewOptionsClipboard();
        public ViewOptionsCustomization OptionsCustomization { get; } = new ViewOptionsCustomization();
        public ViewOptionsMenu OptionsMenu { get; } = new ViewOptionsMenu();
        public ViewOptionsDetail OptionsDetail { get; } = new ViewOptionsDetail();
        public ViewOptionsEditForm OptionsEditForm { get; } = new ViewOptionsEditForm();
        public ViewOptionsImageLoad OptionsImageLoad { get; } = new ViewOptionsImageLoad();
        public ColumnViewFilter ActiveFilter => new ColumnViewFilter(this);
        public bool ActiveFilterEnabled { get; set; } = true;
        public string ActiveFilterString { get => activeFilter; set { activeFilter = value ?? ""; RefreshData(); } }
        public string FindFilterText => findText;
        public object EditingValue { get => editor != null ? editor.EditValue : Shown?.EditingControl?.Text; set { if (editor != null) editor.EditValue = value; } }
        public BaseEdit ActiveEditor => editor;
        public bool IsEditing => editor != null || GridControl?.Table.IsCurrentCellInEditMode == true;
        public ScrollVisibility HorzScrollVisibility { get; set; }
        public ScrollVisibility VertScrollVisibility { get; set; }

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event FocusedColumnChangedEventHandler FocusedColumnChanged;
        public event CellValueChangedEventHandler CellValueChanged, CellValueChanging;
        public event ValidateRowEventHandler ValidateRow;
        public event Views.Grid.InitNewRowEventHandler InitNewRow;
        public event RowObjectEventHandler RowUpdated;
        public event RowObjectEventHandler RowDeleted;
        public event CustomColumnDataEventHandler CustomUnboundColumnData;
        public event CustomColumnDisplayTextEventHandler CustomColumnDisplayText;
        public event RowFilterEventHandler CustomRowFilter;
        public event CancelEventHandler ShowingEditor;
        public event EventHandler ShownEditor, HiddenEditor, ColumnFilterChanged, ColumnChanged, SelectionChanged, EndSorting, StartSorting;
        public event CustomSummaryEventHandler CustomSummaryCalculate;
        internal void OnCustomSummary(CustomSummaryEventArgs e) => CustomSummaryCalculate?.Invoke(this, e);

        // ---- data
        internal IList List { get { EnsureRows(); return list; } }
        internal void DataChanged(bool rebind) { if (rebind) { Unwatch(); focused = InvalidRowHandle; } dirty = true; if (GridControl != null && GridControl.MainView == this) EnsureRows(); }
        void Unwatch() { if (watched != null) watched.ListChanged -= OnListChanged; watched = null; list = null; if (cm != null) cm.PositionChanged -= OnPosition; cm = null; }
        void OnListChanged(object s, ListChangedEventArgs e)
        {
            if (busy) return;
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted || e.ListChangedType == ListChangedType.PropertyDescriptorChanged) props = null;
            dirty = true; Schedule();
        }
        // column changes and outside data changes show once the current work is done
        internal void ColumnsChanged() { columnsSig = null; dirty = true; Schedule(); }
        void Schedule()
        {
            var g = GridControl;
            if (g != null && g.IsHandleCreated && !scheduled && updating == 0) { scheduled = true; g.BeginInvoke((Action)(() => { scheduled = false; EnsureRows(); })); }
        }
        public override void BeginInit() => updating++;
        public override void EndInit() { updating = Math.Max(0, updating - 1); RefreshData(); }
        IList ResolveList()
        {
            var ds = GridControl?.DataSource; if (ds == null) return null;
            if (ds is DataSet set && string.IsNullOrEmpty(GridControl.DataMember)) return set.Tables.Count > 0 ? set.Tables[0].DefaultView : null;
            return ListBindingHelper.GetList(ds, GridControl.DataMember) as IList ?? (ListBindingHelper.GetList(ds, GridControl.DataMember) is IEnumerable en ? en.Cast<object>().ToList() : null);
        }
        internal void EnsureRows()
        {
            if (!dirty || syncing) return;
            syncing = true;
            int before = focused; var beforeItem = list != null && before >= 0 && before < rows.Count && rows[before] < list.Count ? list[rows[before]] : null;
            try
            {
                dirty = false;
                if (list == null) { list = ResolveList(); props = null; watched = list as IBindingList; if (watched != null) watched.ListChanged += OnListChanged; if (list != null) RaiseDataSourceChanged(); }
                if (list != null && props == null) props = ListBindingHelper.GetListItemProperties(list);
                if (list != null && Columns.Count == 0 && OptionsBehavior.AutoPopulateColumns) PopulateColumns();
                BuildRows(); WatchCurrency();
                if (beforeItem != null && list != null) { int h = rows.IndexOf(list.IndexOf(beforeItem)); if (h >= 0) focused = h; }
                SyncGrid();
            }
            finally { syncing = false; }
            if (focused != before) FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(before, focused));
        }
        void BuildRows()
        {
            rows = new List<int>(); sumDirty = true;
            if (list == null) return;
            var newItem = newIndex >= 0 && newIndex < list.Count ? list[newIndex] : null;
            Func<int, bool> pass = BuildFilter();
            for (int i = 0; i < list.Count; i++) if (i != newIndex && pass(i)) rows.Add(i);
            // GroupIndex columns only sort first; subtracting 10000 puts them ahead of every
            // sorted column. No group rows are built, so every handle is a data row, unlike the
            // grid, where a grouped view has negative group row handles.
            var sorts = Columns.Where(c => c.SortOrder != ColumnSortOrder.None || c.GroupIndex >= 0).OrderBy(c => c.GroupIndex >= 0 ? c.GroupIndex - 10000 : c.SortIndex).ToList();
            if (sorts.Count > 0)
            {
                var keys = rows.ToDictionary(r => r, r => sorts.Select(c => ListValue(r, c)).ToArray());
                rows = rows.OrderBy(r => r, Comparer<int>.Create((a, b) =>
                {
                    for (int k = 0; k < sorts.Count; k++)
                    {
                        int c = CompareValues(keys[a][k], keys[b][k]);
                        if (c != 0) return sorts[k].SortOrder == ColumnSortOrder.Descending ? -c : c;
                    }
                    return a.CompareTo(b);
                })).ToList();
            }
            // The new item stays last, outside the filter and the sort, and gets an ordinary
            // non-negative handle.
            if (newItem != null) { newIndex = list.IndexOf(newItem); if (newIndex >= 0) rows.Add(newIndex); }
            if (rows.Count == 0) focused = InvalidRowHandle; else if (focused < 0 || focused >= rows.Count) focused = focused == InvalidRowHandle || focused < 0 ? 0 : rows.Count - 1;
        }
        static int CompareValues(object x, object y)
        {
            bool nx = x == null || x is DBNull, ny = y == null || y is DBNull;
            if (nx || ny) return nx == ny ? 0 : nx ? -1 : 1;
            if (x is string sx && y is string sy) return string.Compare(sx, sy, StringComparison.CurrentCulture);
            try { return Comparer.Default.Compare(x, y); } catch (ArgumentException) { return string.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture); }
        }
        Func<int, bool> BuildFilter()
        {
            Func<int, bool> f = i => true;
            if (CustomRowFilter != null) { var prev = f; f = i => { var e = new RowFilterEventArgs(i); CustomRowFilter(this, e); return e.Handled ? e.Visible : prev(i); }; }
            // The active filter (when enabled) and each column's filter string are joined with AND
            // into one DataColumn expression. If the DataColumn parser rejects the combined
            // string, all criteria are dropped and only CustomRowFilter still applies. A row whose
            // evaluation throws is shown.
            var crit = string.Join(" AND ", new[] { ActiveFilterEnabled ? activeFilter : "" }.Concat(Columns.Select(c => c.FilterInfo.FilterString)).Where(x => !string.IsNullOrWhiteSpace(x)).Select(x => "(" + Criteria.ToExpression(x) + ")"));
            if (crit.Length > 0)
            {
                var t = new DataTable(); var cols = new List<GridColumn>();
                foreach (var c in Columns) if (!string.IsNullOrEmpty(c.FieldName) && !t.Columns.Contains(c.FieldName)) { t.Columns.Add(c.FieldName, ColumnType(c)); cols.Add(c); }
                try { t.Columns.Add("__pass", typeof(bool), crit); } catch (Exception) { return f; }
                var prev = f;
                f = i =>
                {
                    if (!prev(i)) return false;
                    var r = t.NewRow(); foreach (var c in cols) { var v = ListValue(i, c); try { r[c.FieldName] = v ?? DBNull.Value; } catch (Exception) { } }
                    try { t.Rows.Add(r); return r["__pass"] is true; } catch (Exception) { return true; } finally { t.Rows.Clear(); }
                };
            }
            if (!string.IsNullOrEmpty(findText))
            {
                var prev = f; var vis = VisibleColumnsInOrder();
                // The find text matches as a case-insensitive substring of any visible column's
                // raw value. FindFilterColumns, FindMode and FindDelay are never read.
                f = i => prev(i) && vis.Any(c => Convert.ToString(ListValue(i, c)).IndexOf(findText, StringComparison.CurrentCultureIgnoreCase) >= 0);
            }
            return f;
        }
        internal Type ColumnType(GridColumn c)
        {
            switch (c.UnboundType)
            {
                case UnboundColumnType.Integer: return typeof(int);
                case UnboundColumnType.Decimal: return typeof(decimal);
                case UnboundColumnType.DateTime: return typeof(DateTime);
                case UnboundColumnType.String: return typeof(string);
                case UnboundColumnType.Boolean: return typeof(bool);
                case UnboundColumnType.Object: return typeof(object);
            }
            var p = Prop(c.FieldName); if (p == null) return typeof(object);
            return Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
        }
        readonly Dictionary<string, PropertyDescriptor> propCache = new Dictionary<string, PropertyDescriptor>();
        PropertyDescriptorCollection propsOf;
        PropertyDescriptor Prop(string field)
        {
            if (string.IsNullOrEmpty(field)) return null;
            if (props == null && list != null) props = ListBindingHelper.GetListItemProperties(list);
            if (props != propsOf) { propCache.Clear(); propsOf = props; }
            if (!propCache.TryGetValue(field, out var p)) propCache[field] = p = props?.Find(field, true);
            return p;
        }
        static object Key(object item) => item is DataRowView v ? v.Row : item;

        internal object ListValue(int listIndex, GridColumn c) => c == null ? null : ListValue(listIndex, c.FieldName, c);
        object ListValue(int listIndex, string field, GridColumn c)
        {
            if (list == null || listIndex < 0 || listIndex >= list.Count) return null;
            var item = list[listIndex]; var p = Prop(field); // a field of the data wins over UnboundType, as in the grid
            if (p != null) { try { return p.GetValue(item); } catch (Exception) { return null; } }
            if (c == null) return null;
            unbound.TryGetValue(Key(item), out var d); object v = null; d?.TryGetValue(field, out v);
            if (CustomUnboundColumnData != null) { var e = new CustomColumnDataEventArgs(c, listIndex, v, true, item); CustomUnboundColumnData(this, e); v = e.Value; }
            return v;
        }
        int ListIndex(int handle) { EnsureRows(); if (handle == GridControl.NewItemRowHandle) return newIndex; return handle >= 0 && handle < rows.Count ? rows[handle] : -1; }
        GridColumn Col(string field) => Columns.ColumnByFieldName(field) ?? Columns.ColumnByName(field);

        // ---- rows
        public int RowCount { get { EnsureRows(); return rows.Count; } }
        public int DataRowCount => RowCount;
        public int SelectedRowsCount => GetSelectedRows().Length;
        public bool IsValidRowHandle(int h) => ListIndex(h) >= 0;
        public bool IsDataRow(int h) => IsValidRowHandle(h);
        public bool IsNewItemRow(int h) => h == GridControl.NewItemRowHandle || (newIndex >= 0 && ListIndex(h) == newIndex);
        public bool IsFilterRow(int h) => h == GridControl.AutoFilterRowHandle;
        public bool IsRowLoaded(int h) => true;
        public bool IsGroupRow(int h) => false;
        public bool IsRowVisible(int h) => IsValidRowHandle(h);
        public bool IsFocusedRowLoaded => true;
        public bool IsFocusedView => true;
        public int GetRowHandle(int listIndex) { EnsureRows(); int i = rows.IndexOf(listIndex); return i < 0 ? InvalidRowHandle : i; }
        public int GetDataSourceRowIndex(int h) { int i = ListIndex(h); return i < 0 ? InvalidRowHandle : i; }
        public int GetVisibleIndex(int h) => h;
        public int GetVisibleRowHandle(int i) => i;
        public object GetRow(int h) { int i = ListIndex(h); return i < 0 ? null : list[i]; }
        public DataRow GetDataRow(int h) => (GetRow(h) as DataRowView)?.Row;
        public object GetFocusedRow() => GetRow(FocusedRowHandle);
        public DataRow GetFocusedDataRow() => GetDataRow(FocusedRowHandle);
        public int GetFocusedDataSourceRowIndex() => GetDataSourceRowIndex(FocusedRowHandle);
        public object GetRowCellValue(int h, GridColumn c) => ListValue(ListIndex(h), c);
        public object GetRowCellValue(int h, string field) => ListValue(ListIndex(h), field, Col(field));
        public object GetListSourceRowCellValue(int listIndex, string field) { EnsureRows(); return ListValue(listIndex, field, Col(field)); }
        public object GetListSourceRowCellValue(int listIndex, GridColumn c) { EnsureRows(); return ListValue(listIndex, c); }
        public object GetFocusedRowCellValue(string field) => GetRowCellValue(FocusedRowHandle, field);
        public object GetFocusedRowCellValue(GridColumn c) => GetRowCellValue(FocusedRowHandle, c);
        public string GetRowCellDisplayText(int h, GridColumn c) => c == null ? "" : DisplayText(ListIndex(h), c, GetRowCellValue(h, c));
        public string GetRowCellDisplayText(int h, string field) => GetRowCellDisplayText(h, Col(field));
        public string GetFocusedRowCellDisplayText(string field) => GetRowCellDisplayText(FocusedRowHandle, field);
        public string GetFocusedRowCellDisplayText(GridColumn c) => GetRowCellDisplayText(FocusedRowHandle, c);
        public string GetFocusedDisplayText() => GetRowCellDisplayText(FocusedRowHandle, FocusedColumn);
        public object FocusedValue { get => GetRowCellValue(FocusedRowHandle, FocusedColumn); set => SetRowCellValue(FocusedRowHandle, FocusedColumn, value); }
        internal string DisplayText(int listIndex, GridColumn c, object v)
        {
            string s;
            var f = c.DisplayFormat;
            if (v != null && !(v is DBNull) && !string.IsNullOrEmpty(f.FormatString)) { try { s = f.GetDisplayText(v); } catch (FormatException) { s = v.ToString(); } }
            else if (c.ColumnEdit != null) s = c.ColumnEdit.GetDisplayText(v);
            else if (v == null || v is DBNull) s = "";
            else s = v.ToString();
            if (CustomColumnDisplayText != null) { var e = new CustomColumnDisplayTextEventArgs(c, v, s, listIndex); CustomColumnDisplayText(this, e); s = e.DisplayText; }
            return s;
        }
        public int LocateByValue(string field, object value) => LocateByValue(0, Col(field), value);
        public int LocateByValue(int start, GridColumn c, object value)
        {
            for (int h = Math.Max(0, start); h < RowCount; h++) if (Equals(Convert.ToString(GetRowCellValue(h, c)), Convert.ToString(value))) return h;
            return InvalidRowHandle;
        }
        public int LocateByDisplayText(int start, GridColumn c, string text)
        {
            for (int h = Math.Max(0, start); h < RowCount; h++) if (GetRowCellDisplayText(h, c) == text) return h;
            return InvalidRowHandle;
        }

        public void SetRowCellValue(int h, string field, object value) => SetRowCellValue(h, Col(field) ?? new GridColumn { FieldName = field }, value);
        public void SetFocusedRowCellValue(string field, object value) => SetRowCellValue(FocusedRowHandle, field, value);
        public void SetFocusedRowCellValue(GridColumn c, object value) => SetRowCellValue(FocusedRowHandle, c, value);
        public void SetFocusedValue(object value) => SetRowCellValue(FocusedRowHandle, FocusedColumn, value);
        public void SetRowCellValue(int h, GridColumn c, object value)
        {
            int i = ListIndex(h); if (i < 0 || c == null) return;
            var item = list[i]; var p = Prop(c.FieldName);
            busy = true;
            try
            {
                if (p != null)
                {
                    var t = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                    if (value == null || value is DBNull || (value is string s0 && s0.Length == 0 && t != typeof(string))) value = item is DataRowView ? DBNull.Value : null;
                    else if (t != typeof(object) && !t.IsInstanceOfType(value)) value = Convert.ChangeType(value, t, CultureInfo.CurrentCulture);
                    if (item is DataRowView drv && !drv.IsNew && !drv.IsEdit) drv.Row[c.FieldName] = value; else p.SetValue(item, value);
                }
                else
                {
                    if (!unbound.TryGetValue(Key(item), out var d)) unbound[Key(item)] = d = new Dictionary<string, object>();
                    d[c.FieldName] = value;
                    CustomUnboundColumnData?.Invoke(this, new CustomColumnDataEventArgs(c, i, value, false, item));
                }
            }
            finally { busy = false; }
            modifiedRow = h == GridControl.NewItemRowHandle ? FocusedRowHandle : h; sumDirty = true;
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(h, c, value));
            SyncRow(h);
        }
        public void SetFocusedRowModified() => modifiedRow = FocusedRowHandle;
        public bool IsRowModified(int h) => modifiedRow == h;

        public int FocusedRowHandle
        {
            get { EnsureRows(); return focused; }
            set
            {
                EnsureRows();
                // NewItemRowHandle is turned into the new item's ordinary handle, so after
                // AddNewRow, FocusedRowHandle reads a non-negative value. The grid reports
                // GridControl.NewItemRowHandle there.
                if (value == GridControl.NewItemRowHandle && newIndex >= 0) value = rows.IndexOf(newIndex);
                if (value != InvalidRowHandle && (value < 0 || value >= rows.Count)) value = rows.Count == 0 ? InvalidRowHandle : Math.Max(0, Math.Min(rows.Count - 1, value));
                if (value == focused) return;
                if (!LeaveRow()) return;
                int prev = focused; focused = value;
                ShowFocus();
                FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, focused));
                FollowCurrency();
            }
        }
        public GridColumn FocusedColumn
        {
            get => focusedColumn ?? VisibleColumnsInOrder().FirstOrDefault();
            set { var prev = focusedColumn; focusedColumn = value; ShowFocus(); if (prev != value) FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(prev, value)); }
        }
        bool LeaveRow()
        {
            if (modifiedRow == InvalidRowHandle || modifiedRow != focused) return true;
            return UpdateCurrentRow();
        }
        public bool UpdateCurrentRow()
        {
            PostEditor();
            int h = focused;
            if (modifiedRow == InvalidRowHandle && newIndex < 0) return true;
            var e = new ValidateRowEventArgs(h, GetRow(h));
            // An invalid row only shows an OK message box with ErrorText and keeps focus. No
            // InvalidRowException event is raised, whereas the grid raises one and by default asks
            // whether to correct the value.
            ValidateRow?.Invoke(this, e);
            if (!e.Valid)
            {
                MessageBox.Show(e.ErrorText, "", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            busy = true;
            try
            {
                if (newIndex >= 0 && newIndex < list.Count) { if (list is ICancelAddNew can) can.EndNew(newIndex); else (list[newIndex] as IEditableObject)?.EndEdit(); }
                else (GetRow(h) as IEditableObject)?.EndEdit();
            }
            finally { busy = false; }
            newIndex = -1; modifiedRow = InvalidRowHandle;
            RowUpdated?.Invoke(this, new RowObjectEventArgs(h, GetRow(h)));
            return true;
        }
        /// <summary>
        /// Only a pending new row is undone. Values already written to an existing row stay,
        /// because SetRowCellValue writes them straight to the data; the grid instead restores the
        /// focused row's values.
        /// </summary>
        public void CancelUpdateCurrentRow()
        {
            if (newIndex >= 0 && list is ICancelAddNew can) { busy = true; can.CancelNew(newIndex); busy = false; newIndex = -1; }
            modifiedRow = InvalidRowHandle; dirty = true; EnsureRows();
        }
        public void AddNewRow()
        {
            EnsureRows();
            if (!(list is IBindingList bl) || !bl.AllowNew) return;
            if (!LeaveRow()) return;
            busy = true; object item;
            try { item = bl.AddNew(); } finally { busy = false; }
            newIndex = list.IndexOf(item); modifiedRow = InvalidRowHandle;
            BuildRows(); SyncGrid();
            int h = rows.Count - 1, prev = focused; focused = h; ShowFocus();
            InitNewRow?.Invoke(this, new Views.Grid.InitNewRowEventArgs(h));
            modifiedRow = h; SyncRow(h);
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, h));
        }
        public void AddNewRow(int _) => AddNewRow();
        public void DeleteRow(int h)
        {
            int i = ListIndex(h); if (i < 0) return;
            var item = list[i];
            if (i == newIndex) { CancelUpdateCurrentRow(); return; }
            busy = true;
            try { if (item is DataRowView v) v.Delete(); else list.RemoveAt(i); } finally { busy = false; }
            if (newIndex > i) newIndex--;
            modifiedRow = InvalidRowHandle; dirty = true; EnsureRows();
            RowDeleted?.Invoke(this, new RowObjectEventArgs(h, item));
        }
        public void DeleteSelectedRows() { foreach (var h in GetSelectedRows().OrderByDescending(x => x)) DeleteRow(h); }
        public void MoveFirst() => FocusedRowHandle = 0;
        public void MoveLast() => FocusedRowHandle = RowCount - 1;
        public void MoveNext() { if (FocusedRowHandle < RowCount - 1) FocusedRowHandle = FocusedRowHandle + 1; }
        public void MovePrev() { if (FocusedRowHandle > 0) FocusedRowHandle = FocusedRowHandle - 1; }
        public void MoveBy(int n) => FocusedRowHandle = Math.Max(0, FocusedRowHandle + n);
        /// <summary>
        /// The handle is ignored: setting the current cell scrolls the focused row into view, not
        /// row h.
        /// </summary>
        public void MakeRowVisible(int h) => ShowFocus();
        public void MakeRowVisible(int h, bool _) => ShowFocus();

        public int[] GetSelectedRows()
        {
            EnsureRows();
            var t = Shown;
            var s = t != null ? t.SelectedCells.Cast<DataGridViewCell>().Select(c => c.RowIndex).Concat(t.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index)).Where(r => r >= 0 && r < rows.Count)
                              : selected.Where(r => r < rows.Count);
            var a = s.Distinct().OrderBy(x => x).ToArray();
            return a.Length == 0 && focused >= 0 ? new[] { focused } : a;
        }
        public void SelectRow(int h) { selected.Add(h); if (Shown != null && h >= 0 && h < Shown.Rows.Count) Shown.Rows[h].Selected = true; }
        public void UnselectRow(int h) { selected.Remove(h); if (Shown != null && h >= 0 && h < Shown.Rows.Count) Shown.Rows[h].Selected = false; }
        public void SelectRange(int a, int b) { for (int h = Math.Min(a, b); h <= Math.Max(a, b); h++) SelectRow(h); }
        public void SelectAll() { for (int h = 0; h < RowCount; h++) SelectRow(h); }
        public void ClearSelection() { selected.Clear(); Shown?.ClearSelection(); }
        public bool IsRowSelected(int h) => GetSelectedRows().Contains(h);
        /// <summary>
        /// The columns are ignored, and whole rows from r1 to r2 are selected, where the grid can
        /// select a block of cells.
        /// </summary>
        public void SelectCells(int r1, GridColumn c1, int r2, GridColumn c2) => SelectRange(r1, r2);

        // ---- columns, sort, filter
        public void PopulateColumns()
        {
            EnsureList();
            Columns.Clear();
            if (props == null) return;
            foreach (PropertyDescriptor p in props) { var c = Columns.AddField(p.Name); c.Caption = p.DisplayName; c.VisibleIndex = Columns.Count - 1; }
            dirty = true;
        }
        public void PopulateColumns(object source) => PopulateColumns();
        void EnsureList() { if (list == null) { list = ResolveList(); watched = list as IBindingList; if (watched != null) watched.ListChanged += OnListChanged; } if (list != null) props = ListBindingHelper.GetListItemProperties(list); }
        public List<GridColumn> VisibleColumns => VisibleColumnsInOrder();
        internal virtual List<GridColumn> VisibleColumnsInOrder() => Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ThenBy(c => Columns.IndexOf(c)).ToList();
        public GridColumn GetVisibleColumn(int i) { var v = VisibleColumnsInOrder(); return i >= 0 && i < v.Count ? v[i] : null; }
        public void ClearSorting() { foreach (var c in Columns) c.SortOrderSilent(ColumnSortOrder.None); RefreshData(); }
        public void ClearGrouping() { foreach (var c in Columns) c.GroupIndex = -1; RefreshData(); }
        public void ClearColumnsFilter() { activeFilter = ""; foreach (var c in Columns) c.FilterInfo = new ColumnFilterInfo(); RefreshData(); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); }
        public void ApplyColumnsFilter() { RefreshData(); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); }
        public void ApplyFindFilter(string text) { findText = text ?? ""; RefreshData(); }
        public void ShowFindPanel() { if (GridControl != null) GridControl.FindBox.Visible = true; }
        public void HideFindPanel() { if (GridControl != null) GridControl.FindBox.Visible = false; ApplyFindFilter(""); }
        public void BeginSort() => updating++;
        public void EndSort() { updating = Math.Max(0, updating - 1); RefreshData(); }
        public override void BeginUpdate() => updating++;
        public override void EndUpdate() { updating = Math.Max(0, updating - 1); RefreshData(); }
        public override void BeginDataUpdate() => updating++;
        public override void EndDataUpdate() { updating = Math.Max(0, updating - 1); RefreshData(); }
        public override void RefreshData() { if (updating > 0) return; dirty = true; EnsureRows(); }
        public void RefreshRow(int h) => SyncRow(h);
        public override void LayoutChanged() { columnsSig = null; RefreshData(); base.LayoutChanged(); }
        public void UpdateSummary() { sumDirty = true; SyncFooter(); }
        public void UpdateTotalSummary() => UpdateSummary();
        /// <summary>
        /// An empty body, since no group rows or group summaries exist here.
        /// </summary>
        public void UpdateGroupSummary() { }
        public void ForceInitialize() => EnsureRows();
        public void SetDataSourceAsync(object ds) { if (GridControl != null) GridControl.DataSource = ds; }
        /// <summary>
        /// An empty body, whereas the grid opens the expression editor dialog for the column.
        /// </summary>
        public void ShowUnboundExpressionEditor(GridColumn c) { }

        // ---- editor
        public void ShowEditor() { var t = Shown; if (t != null && t.CurrentCell != null && !t.CurrentCell.ReadOnly) t.BeginEdit(true); }
        public void HideEditor() { CloseInplace(false); var t = Shown; if (t != null && t.IsCurrentCellInEditMode) t.CancelEdit(); t?.EndEdit(); }
        public bool PostEditor() { CloseInplace(true); var t = Shown; if (t != null && t.IsCurrentCellInEditMode) t.EndEdit(); return true; }
        // a column with a repository item edits in that item's editor, placed over the cell
        BaseEdit editor; int edRow; GridColumn edCol;
        bool ShowInplace(int r, int k)
        {
            var t = Shown; var c = shownCols[k]; var item = EditorFor(r, c);
            if (item == null || item is RepositoryItemCheckEdit || t.Rows[r].Cells[k] is DataGridViewCheckBoxCell) return false;
            if (editor != null && edRow == r && edCol == c) return true; // a click on the cell whose editor is open (below it, on a row made taller) keeps that editor
            CloseInplace(true);
            var ed = item.CreateInplaceEditor(); var v = GetRowCellValue(r, c);
            ed.EditValue = v is DBNull ? null : v; var rc = t.GetCellDisplayRectangle(k, r, false); rc.Offset(t.Location); ed.Bounds = rc; ed.RightToLeft = t.RightToLeft;
            editor = ed; edRow = r; edCol = c;
            ed.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Tab) { CloseInplace(true); e.Handled = true; } else if (e.KeyCode == Keys.Escape) { CloseInplace(false); e.Handled = true; } };
            ed.Leave += (s, e) => { if (editor == ed && !ed.ContainsFocus) CloseInplace(true); };
            GridControl.Controls.Add(ed); ed.BringToFront(); ed.Focus();
            ShownEditor?.Invoke(this, EventArgs.Empty);
            return true;
        }
        void CloseInplace(bool post)
        {
            var ed = editor; if (ed == null) return;
            editor = null;
            if (post && !Equals(ed.EditValue, GetRowCellValue(edRow, edCol)))
            {
                CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(edRow, edCol, ed.EditValue));
                try { SetRowCellValue(edRow, edCol, ed.EditValue); } catch (Exception ex) { MessageBox.Show(ex.Message); }
            }
            ed.Parent?.Controls.Remove(ed); ed.Dispose();
            HiddenEditor?.Invoke(this, EventArgs.Empty);
            Shown?.Focus();
        }
        public void CloseEditor() => PostEditor();
        public void ShowEditorByKey(KeyEventArgs e) => ShowEditor();

        // ---- errors
        readonly Dictionary<GridColumn, string> colErrors = new Dictionary<GridColumn, string>();
        public void SetColumnError(GridColumn c, string text) { if (c == null) { if (string.IsNullOrEmpty(text)) colErrors.Clear(); return; } if (string.IsNullOrEmpty(text)) colErrors.Remove(c); else colErrors[c] = text; SyncRow(focused); }
        /// <summary>
        /// The error type is ignored; the text is stored as with the two-argument overload.
        /// </summary>
        public void SetColumnError(GridColumn c, string text, DevExpress.XtraEditors.DXErrorProvider.ErrorType t) => SetColumnError(c, text);
        public string GetColumnError(GridColumn c) => c != null && colErrors.TryGetValue(c, out var s) ? s : "";
        public void ClearColumnErrors() { colErrors.Clear(); SyncRow(focused); }
        public bool HasColumnErrors => colErrors.Count > 0;

        // ---- layout
        public void SaveLayoutToXml(string path) => Layout().Save(path);
        /// <summary>
        /// The options argument is ignored, and OptionsLayout's Store settings are not read either.
        /// </summary>
        public void SaveLayoutToXml(string path, object o) => SaveLayoutToXml(path);
        public void SaveLayoutToStream(Stream s) => Layout().Save(s);
        public void SaveLayoutToStream(Stream s, object o) => SaveLayoutToStream(s);
        public void RestoreLayoutFromXml(string path) { if (File.Exists(path)) Restore(XDocument.Load(path)); }
        public void RestoreLayoutFromXml(string path, object o) => RestoreLayoutFromXml(path);
        public void RestoreLayoutFromStream(Stream s) => Restore(XDocument.Load(s));
        public void RestoreLayoutFromStream(Stream s, object o) => RestoreLayoutFromStream(s);
        /// <summary>
        /// Only each column's name, field, visible index, visibility, width, sort order, sort index
        /// and caption, plus the active filter, are stored. Grouping, column filters, summaries and
        /// appearance are not stored.
        /// </summary>
        XDocument Layout() => new XDocument(new XElement("View", Columns.Select(c => new XElement("Column", new XAttribute("Name", c.Name ?? ""), new XAttribute("FieldName", c.FieldName ?? ""),
            new XAttribute("VisibleIndex", c.VisibleIndex), new XAttribute("Visible", c.Visible), new XAttribute("Width", c.Width), new XAttribute("SortOrder", c.SortOrder), new XAttribute("SortIndex", c.SortIndex), new XAttribute("Caption", c.Caption ?? ""))),
            new XElement("Filter", activeFilter)));
        void Restore(XDocument d)
        {
            foreach (var e in d.Root.Elements("Column"))
            {
                string name = (string)e.Attribute("Name"), field = (string)e.Attribute("FieldName");
                var c = Columns.FirstOrDefault(x => !string.IsNullOrEmpty(name) && x.Name == name) ?? Columns.ColumnByFieldName(field);
                // Here AddNewColumns (or StoreAllOptions) decides whether a column found only in
                // the stored layout is created. In the grid, AddNewColumns keeps columns missing
                // from the layout and RemoveOldColumns governs layout-only columns;
                // RemoveOldColumns is not read here.
                if (c == null) { if (!OptionsLayout.Columns.AddNewColumns && !OptionsLayout.Columns.StoreAllOptions) continue; c = Columns.AddField(field); c.Name = name; }
                c.Width = (int)e.Attribute("Width"); c.VisibleIndex = (int)e.Attribute("VisibleIndex"); c.Visible = (bool)e.Attribute("Visible");
                c.SortOrderSilent((ColumnSortOrder)Enum.Parse(typeof(ColumnSortOrder), (string)e.Attribute("SortOrder"))); c.SortIndex = (int)e.Attribute("SortIndex");
            }
            activeFilter = (string)d.Root.Element("Filter") ?? "";
            columnsSig = null; RefreshData();
        }

        // ---- output
        internal override string[] TableHeaders() => VisibleColumnsInOrder().Select(c => c.GetCaption()).ToArray();
        internal override IEnumerable<string[]> TableRows()
        {
            var v = VisibleColumnsInOrder();
            for (int h = 0; h < RowCount; h++) yield return v.Select(c => GetRowCellDisplayText(h, c)).ToArray();
            if (this is Views.Grid.GridView g && g.OptionsView.ShowFooter && v.Any(c => c.Summary.Count > 0)) yield return v.Select(c => c.SummaryItem.SummaryType == SummaryItemType.None ? "" : c.SummaryText).ToArray();
        }
        public override void CopyToClipboard()
        {
            var v = VisibleColumnsInOrder();
            var lines = GetSelectedRows().Select(h => string.Join("\t", v.Select(c => GetRowCellDisplayText(h, c))));
            if (OptionsClipboard.CopyColumnHeaders != DefaultBoolean.False) lines = new[] { string.Join("\t", v.Select(c => c.GetCaption())) }.Concat(lines);
            // Copies the display text of the selected rows, or the focused row when none are
            // selected, with headers unless CopyColumnHeaders is False. AllowCopy, ClipboardMode
            // and the format options are not read, and a clipboard failure is swallowed.
            try { Clipboard.SetText(string.Join(Environment.NewLine, lines)); } catch (Exception) { }
        }

        // ---- hit test
        public object GetViewInfo() => new Views.Grid.ViewInfo.GridViewInfo(this as Views.Grid.GridView);
        public Views.Grid.ViewInfo.GridHitInfo CalcHitInfo(Point p) => CalcHitInfo(p.X, p.Y);
        public Views.Grid.ViewInfo.GridHitInfo CalcHitInfo(int x, int y)
        {
            var hi = new Views.Grid.ViewInfo.GridHitInfo { HitPoint = new Point(x, y), View = this as Views.Grid.GridView };
            var t = Shown; if (t == null) return hi;
            var q = t.PointToClient(GridControl.PointToScreen(new Point(x, y)));
            var ht = t.HitTest(q.X, q.Y);
            var vis = VisibleColumnsInOrder();
            hi.Column = ht.ColumnIndex >= 0 && ht.ColumnIndex < vis.Count ? vis[ht.ColumnIndex] : null;
            // Only cell, row header, column header and empty-area hits are told apart. The row
            // handle is the DataGridView row index, which matches the view's handle only because
            // no group rows exist.
            if (ht.Type == DataGridViewHitTestType.Cell || ht.Type == DataGridViewHitTestType.RowHeader) { hi.RowHandle = ht.RowIndex; hi.HitTest = ht.Type == DataGridViewHitTestType.Cell ? Views.Grid.ViewInfo.GridHitTest.RowCell : Views.Grid.ViewInfo.GridHitTest.RowIndicator; }
            else if (ht.Type == DataGridViewHitTestType.ColumnHeader) hi.HitTest = Views.Grid.ViewInfo.GridHitTest.Column;
            else if (ht.Type == DataGridViewHitTestType.None) hi.HitTest = Views.Grid.ViewInfo.GridHitTest.EmptyRow;
            return hi;
        }

        // ---- display in the GridControl's DataGridView
        internal DataGridView Shown => GridControl != null && GridControl.MainView == this ? GridControl.Table : null;
        string columnsSig; List<GridColumn> shownCols = new List<GridColumn>(); bool showing; internal int high;
        internal virtual bool CellReadOnly(GridColumn c) => !OptionsBehavior.Editable || OptionsBehavior.ReadOnly || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
        internal void SyncGrid()
        {
            var t = Shown; if (t == null || updating > 0) return;
            showing = true;
            try
            {
                // a cell in edit mode (opened by the click before a MouseDown handler's deferred LayoutChanged) is opened again on the rows shown anew
                var editing = t.IsCurrentCellInEditMode; if (editing) { t.CancelEdit(); t.EndEdit(); }
                var vis = VisibleColumnsInOrder();
                var sig = string.Join("|", vis.Select(c => c.FieldName + ":" + c.GetCaption() + ":" + CellReadOnly(c) + ":" + c.SortOrder + ":" + ColumnType(c).Name + ":" + IsCheck(c) + ":" + IsPicture(c)));
                if (sig != columnsSig)
                {
                    columnsSig = sig; shownCols = vis;
                    t.Rows.Clear(); t.Columns.Clear();
                    foreach (var c in vis)
                    {
                        DataGridViewColumn dc = IsCheck(c) ? new DataGridViewCheckBoxColumn() : IsPicture(c) ? new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom } : (DataGridViewColumn)new DataGridViewTextBoxColumn();
                        if (dc is DataGridViewImageColumn) dc.DefaultCellStyle.NullValue = null;
                        dc.HeaderText = c.GetCaption(); dc.Name = c.Name ?? c.FieldName; dc.ReadOnly = CellReadOnly(c) || dc is DataGridViewCheckBoxColumn || dc is DataGridViewImageColumn; dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                        if (c.Width > 0) { dc.Width = c.Width; dc.FillWeight = c.Width; }
                        var ap = c.AppearanceCell;
                        if (!ap.BackColor.IsEmpty) dc.DefaultCellStyle.BackColor = ap.BackColor;
                        if (!ap.ForeColor.IsEmpty) dc.DefaultCellStyle.ForeColor = ap.ForeColor;
                        if (ap.Options.UseFont) dc.DefaultCellStyle.Font = ap.Font;
                        if (ap.TextOptions.HAlignment != HorzAlignment.Default) dc.DefaultCellStyle.Alignment = ap.TextOptions.HAlignment == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : ap.TextOptions.HAlignment == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;
                        dc.HeaderCell.SortGlyphDirection = c.SortOrder == ColumnSortOrder.Ascending ? SortOrder.Ascending : c.SortOrder == ColumnSortOrder.Descending ? SortOrder.Descending : SortOrder.None;
                        t.Columns.Add(dc);
                    }
                }
                t.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
                t.Rows.Clear();
                if (t.Columns.Count > 0 && rows.Count > 0)
                {
                    var all = new DataGridViewRow[rows.Count];
                    // a row is as high as its cells' fonts need (Mono draws no text taller than its cell)
                    high = Math.Max(t.RowTemplate.Height, t.Columns.Cast<DataGridViewColumn>().Max(k => (k.DefaultCellStyle.Font ?? t.Font).Height + 9));
                    for (int h = 0; h < rows.Count; h++) { all[h] = new DataGridViewRow { Height = high }; all[h].CreateCells(t); FillRow(all[h], h); }
                    t.Rows.AddRange(all);
                }
                if (focused >= 0 && focused < t.Rows.Count && t.Columns.Count > 0) { int ci = Math.Max(0, shownCols.IndexOf(FocusedColumn)); try { t.CurrentCell = t.Rows[focused].Cells[ci]; } catch (Exception) { } if (editing) t.BeginEdit(true); }
                t.RowHeadersVisible = !(this is Views.Grid.GridView gv) || gv.OptionsView.ShowIndicator;
                t.ColumnHeadersVisible = !(this is Views.Grid.GridView gv2) || gv2.OptionsView.ShowColumnHeaders;
                t.MultiSelect = OptionsSelection.MultiSelect;
                GridControl.Table.EnterMovesNext = this is Views.Grid.GridView nv && nv.OptionsNavigation.EnterMoveNextColumn;
                var full = !OptionsBehavior.Editable || OptionsSelection.MultiSelect && OptionsSelection.MultiSelectMode != Views.Grid.GridMultiSelectMode.CellSelect;
                t.SelectionMode = full ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.RowHeaderSelect;
                GridControl.FindBox.Visible = OptionsFind.AlwaysVisible || OptionsView.ShowAutoFilterRow || findText.Length > 0 || GridControl.FindBox.Focused;
            }
            finally { showing = false; }
            SyncFooter();
            GridControl.UpdateNavigator(focused, rows.Count);
        }
        void FillRow(DataGridViewRow r, int h)
        {
            var li = rows[h];
            for (int k = 0; k < shownCols.Count && k < r.Cells.Count; k++)
            {
                var c = shownCols[k]; var v = ListValue(li, c);
                r.Cells[k].Value = r.Cells[k] is DataGridViewCheckBoxCell ? Checked(c, v) : r.Cells[k] is DataGridViewImageCell ? Picture(v) : (object)DisplayText(li, c, v);
                r.Cells[k].ErrorText = h == focused ? GetColumnError(c) : "";
            }
            StyleRow(r, h);
        }
        internal virtual void StyleRow(DataGridViewRow r, int h) { }
        internal void SyncRow(int h)
        {
            var t = Shown; if (t == null || showing) return;
            if (h == GridControl.NewItemRowHandle) h = focused;
            if (h < 0 || h >= t.Rows.Count || h >= rows.Count) return;
            showing = true; try { FillRow(t.Rows[h], h); } finally { showing = false; }
            if (!footerScheduled && GridControl.IsHandleCreated) { footerScheduled = true; GridControl.BeginInvoke((Action)(() => { footerScheduled = false; SyncFooter(); })); }
        }
        // totals are computed when read after a change; plain ones first, so custom ones can use them
        bool sumDirty = true, summing, footerScheduled;
        internal void EnsureSummaries()
        {
            EnsureRows();
            if (!sumDirty || summing || list == null) return;
            summing = true;
            try
            {
                var handles = Enumerable.Range(0, rows.Count).ToList();
                var items = Columns.SelectMany(c => c.Summary).OrderBy(s => s.SummaryType == SummaryItemType.Custom ? 1 : 0).ToList();
                foreach (var s in items) s.SummaryValue = s.Calculate(this, handles, true);
                sumDirty = false;
            }
            finally { summing = false; }
        }
        internal void SyncFooter()
        {
            var vis = VisibleColumnsInOrder();
            var g = GridControl; var t = Shown;
            if (g == null || t == null) return;
            bool show = this is Views.Grid.GridView gv && gv.OptionsView.ShowFooter;
            g.Footer.Visible = show; if (!show) return;
            EnsureSummaries();
            var f = g.Footer;
            if (f.Columns.Count != vis.Count) { f.Columns.Clear(); foreach (var c in vis) f.Columns.Add(c.FieldName, ""); }
            for (int k = 0; k < vis.Count && k < t.Columns.Count; k++) f.Columns[k].Width = t.Columns[k].Width;
            f.RowHeadersWidth = t.RowHeadersWidth; f.RowHeadersVisible = t.RowHeadersVisible;
            f.Rows.Clear(); if (vis.Count == 0) return;
            f.Rows.Add(vis.Select(c => (object)string.Join(" ", c.Summary.Select(s => s.GetDisplayText(s.SummaryValue)))).ToArray());
            f.ClearSelection();
        }
        internal void ShowFocus()
        {
            var t = Shown; if (t == null || showing || focused < 0 || focused >= t.Rows.Count || t.Columns.Count == 0) return;
            showing = true;
            try { int ci = Math.Max(0, shownCols.IndexOf(FocusedColumn)); t.CurrentCell = t.Rows[focused].Cells[Math.Min(ci, t.Columns.Count - 1)]; } catch (Exception) { }
            finally { showing = false; }
            GridControl.UpdateNavigator(focused, rows.Count);
        }
        // The row focused moves the position of the data source's currency manager (a BindingSource's Current), as the grid does.
        void FollowCurrency()
        {
            var g = GridControl; if (g?.DataSource == null || g.BindingContext == null || focused < 0 || focused >= rows.Count) return;
            try { if (g.BindingContext[g.DataSource, g.DataMember] is CurrencyManager cm && rows[focused] < cm.Count && cm.Position != rows[focused]) cm.Position = rows[focused]; } catch (ArgumentException) { }
        }
        // and follows it: a move of the position (a navigator, the screen's code) focuses its row; asked only once the grid is on its form, whose binding context it shares
        CurrencyManager cm;
        void WatchCurrency()
        {
            var g = GridControl; if (cm != null || g?.DataSource == null || !g.IsHandleCreated || g.MainView != this) return;
            try { cm = g.BindingContext?[g.DataSource, g.DataMember] as CurrencyManager; } catch (ArgumentException) { }
            if (cm != null) cm.PositionChanged += OnPosition;
        }
        void OnPosition(object s, EventArgs e) { if (syncing || showing) return; EnsureRows(); int h = rows.IndexOf(cm.Position); if (h >= 0) FocusedRowHandle = h; }
        internal void UiCurrentCell()
        {
            var t = Shown; if (t == null || showing || t.CurrentCell == null) return;
            int r = t.CurrentCell.RowIndex, k = t.CurrentCell.ColumnIndex;
            var col = k >= 0 && k < shownCols.Count ? shownCols[k] : null;
            CloseInplace(true);
            if (col != null && col != focusedColumn) { var p = focusedColumn; focusedColumn = col; FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(p, col)); }
            if (r != focused)
            {
                if (!LeaveRow()) { ShowFocus(); return; }
                int prev = focused; focused = r; SyncRow(prev); SyncRow(r);
                FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, r));
                GridControl.UpdateNavigator(focused, rows.Count);
                FollowCurrency();
            }
        }
        internal bool UiBeginEdit(int r, int k)
        {
            if (k >= shownCols.Count || CellReadOnly(shownCols[k])) return false;
            var e = new CancelEventArgs(); ShowingEditor?.Invoke(this, e);
            if (e.Cancel || ShowInplace(r, k)) return false;
            var t = Shown; var c = k < shownCols.Count ? shownCols[k] : null;
            if (t != null && c != null && !(t.Rows[r].Cells[k] is DataGridViewCheckBoxCell)) { var v = GetRowCellValue(r, c); t.Rows[r].Cells[k].Value = v == null || v is DBNull ? "" : v is IFormattable && ColumnType(c) != typeof(DateTime) ? Convert.ToString(v, CultureInfo.CurrentCulture) : DisplayText(rows[r], c, v); }
            return true;
        }
        internal void UiEdited(int r, int k)
        {
            var t = Shown; if (t == null || showing || r < 0 || r >= rows.Count || k < 0 || k >= shownCols.Count) return;
            var c = shownCols[k]; var cell = t.Rows[r].Cells[k]; object v = cell.Value;
            var type = ColumnType(c);
            if (v is string s && type != typeof(string) && type != typeof(object))
            {
                if (s.Trim().Length == 0) v = null;
                else try { v = type == typeof(DateTime) ? DateTime.Parse(s, CultureInfo.CurrentCulture) : Convert.ChangeType(decimal.Parse(s, NumberStyles.Any, CultureInfo.CurrentCulture), type, CultureInfo.InvariantCulture); }
                    catch (Exception) { try { v = Convert.ChangeType(s, type, CultureInfo.CurrentCulture); } catch (Exception) { SyncRow(r); return; } }
            }
            var old = GetRowCellValue(r, c);
            if (Equals(old, v) || (old is DBNull && v == null)) { SyncRow(r); return; }
            CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(r, c, v));
            try { SetRowCellValue(r, c, v); } catch (Exception ex) { MessageBox.Show(ex.Message); SyncRow(r); }
            HiddenEditor?.Invoke(this, EventArgs.Empty);
        }
        // check cells toggle on a click, through the same events as an edit
        internal void UiToggle(int r, int k)
        {
            if (r < 0 || r >= rows.Count || k >= shownCols.Count || CellReadOnly(shownCols[k])) return;
            var e = new CancelEventArgs(); ShowingEditor?.Invoke(this, e); if (e.Cancel) return;
            var c = shownCols[k]; var old = GetRowCellValue(r, c);
            object v = c.ColumnEdit is RepositoryItemCheckEdit ce ? (Checked(c, old) ? ce.ValueUnchecked : ce.ValueChecked) : !(old is true);
            CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(r, c, v));
            try { SetRowCellValue(r, c, v); } catch (Exception ex) { MessageBox.Show(ex.Message); }
        }
        internal virtual RepositoryItem EditorFor(int r, GridColumn c) => c.ColumnEdit;
        // a column's options may change after its cells were shown (the view's Click unlocks it): its cells follow them when clicked
        internal bool UiReadOnly(int k) { var t = Shown; if (t == null || k >= shownCols.Count || t.Columns[k] is DataGridViewCheckBoxColumn || t.Columns[k] is DataGridViewImageColumn) return true; return t.Columns[k].ReadOnly = CellReadOnly(shownCols[k]); }
        // a picture editor, or an image or byte[] field with no editor of its own, shows the picture
        bool IsPicture(GridColumn c) => c.ColumnEdit is RepositoryItemPictureEdit || c.ColumnEdit == null && (ColumnType(c) == typeof(byte[]) || typeof(Image).IsAssignableFrom(ColumnType(c)));
        static Image Picture(object v)
        {
            if (v is Image i) return i;
            if (v is byte[] b && b.Length > 0) try { return Image.FromStream(new MemoryStream(b)); } catch (ArgumentException) { }
            return null;
        }
        bool IsCheck(GridColumn c) => c.ColumnEdit is RepositoryItemCheckEdit || c.ColumnEdit == null && ColumnType(c) == typeof(bool);
        static bool Checked(GridColumn c, object v) => c.ColumnEdit is RepositoryItemCheckEdit ce ? ce.GetDisplayText(v) == "Checked" : v is true;
        internal void UiShownEditor() => ShownEditor?.Invoke(this, EventArgs.Empty);
        internal void UiHeaderClick(int k, MouseEventArgs m)
        {
            if (k < 0 || k >= shownCols.Count || m.Button != MouseButtons.Left) return;
            var c = shownCols[k];
            if (c.OptionsColumn.AllowSort == DefaultBoolean.False || !OptionsCustomization.AllowSort) return;
            var next = c.SortOrder == ColumnSortOrder.Ascending ? ColumnSortOrder.Descending : ColumnSortOrder.Ascending;
            if ((Control.ModifierKeys & Keys.Shift) == 0) foreach (var o in Columns) if (o != c) o.SortOrderSilent(ColumnSortOrder.None);
            c.SortOrderSilent(next); if (c.SortIndex < 0) c.SortIndex = Columns.Count(x => x.SortOrder != ColumnSortOrder.None) - 1;
            StartSorting?.Invoke(this, EventArgs.Empty); RefreshData(); EndSorting?.Invoke(this, EventArgs.Empty);
        }
        internal void UiColumnWidth(int k, int w) { if (!showing && k >= 0 && k < shownCols.Count) { shownCols[k].SetWidthSilent(w); SyncFooter(); } }
        internal virtual void UiCellClick(int r, int k, MouseEventArgs m) { }
    }

    public class ColumnViewFilter
    {
        readonly ColumnView v; internal ColumnViewFilter(ColumnView v) { this.v = v; }
        /// <summary>
        /// NonColumnFilter reads and writes the whole ActiveFilterString, and Clear empties only
        /// that string, leaving each column's FilterInfo in place. In the grid, clearing the view
        /// filter removes column filters as well.
        /// </summary>
        public string NonColumnFilter { get => v.ActiveFilterString; set => v.ActiveFilterString = value; }
        public void Clear() => v.ActiveFilterString = "";
        public string Expression => v.ActiveFilterString;
    }

    // criteria strings of the grid to DataColumn expressions
    static class Criteria
    {
        /// <summary>
        /// Only Contains, StartsWith and EndsWith over a bracketed column and a quoted literal, Is
        /// Null, Trim, == and != are rewritten. Any other criteria syntax is passed on unchanged,
        /// and when the DataColumn parser rejects it, BuildFilter lets every row pass.
        /// </summary>
        public static string ToExpression(string s)
        {
            s = System.Text.RegularExpressions.Regex.Replace(s, @"Contains\(\s*(\[[^\]]+\])\s*,\s*'([^']*)'\s*\)", "$1 LIKE '%$2%'", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            s = System.Text.RegularExpressions.Regex.Replace(s, @"StartsWith\(\s*(\[[^\]]+\])\s*,\s*'([^']*)'\s*\)", "$1 LIKE '$2%'", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            s = System.Text.RegularExpressions.Regex.Replace(s, @"EndsWith\(\s*(\[[^\]]+\])\s*,\s*'([^']*)'\s*\)", "$1 LIKE '%$2'", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(\[[^\]]+\])\s+Is\s+Null", "$1 IS NULL", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            s = System.Text.RegularExpressions.Regex.Replace(s, @"Trim\(\s*(\[[^\]]+\])\s*\)", "TRIM(CONVERT($1, 'System.String'))", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            return s.Replace("==", "=").Replace("!=", "<>");
        }
    }

    // ---- options
    public class ViewBaseOptions { public void Assign(object o) { } }
    public class ColumnViewOptionsBehavior : ViewBaseOptions
    {
        public bool Editable { get; set; } = true; public bool ReadOnly { get; set; } public bool AutoPopulateColumns { get; set; } = true;
        public DefaultBoolean AllowAddRows { get; set; } public DefaultBoolean AllowDeleteRows { get; set; } public DefaultBoolean AllowFixedGroups { get; set; }
        public DefaultBoolean AllowGroupExpandAnimation { get; set; } public DefaultBoolean AllowSortAnimation { get; set; } public DefaultBoolean AlignGroupSummaryInGroupRow { get; set; }
        public bool AllowRuntimeCustomization { get; set; } public bool ApplyBestFitOnFieldDragging { get; set; } public bool AutoExpandAllGroups { get; set; }
        public bool AutoSelectAllInEditor { get; set; } = true; public EditorShowMode EditorShowMode { get; set; } public bool FocusLeaveOnTab { get; set; }
        public bool ImmediateUpdateRowPosition { get; set; } = true; public int LoadingPanelDelay { get; set; } public bool SummariesIgnoreNullValues { get; set; }
        public bool UseAsyncMode { get; set; } public bool AllowIncrementalSearch { get; set; } public bool AllowPartialRedrawOnScrolling { get; set; } public bool KeepFocusedRowOnUpdate { get; set; } = true;
        public bool CopyToClipboardWithColumnHeaders { get; set; } public bool AutoFocusNewRow { get; set; } public bool AutoMoveRowFocus { get; set; } = true; public bool SmartVertScrollBar { get; set; }
    }
    public class ColumnViewOptionsView : ViewBaseOptions
    {
        public bool ShowGroupPanel { get; set; } = true; public bool ShowFooter { get; set; } public bool ColumnAutoWidth { get; set; } = true; public bool ShowIndicator { get; set; } = true;
        public bool ShowColumnHeaders { get; set; } = true; public bool ShowAutoFilterRow { get; set; } public bool ShowGroupExpandCollapseButtons { get; set; } = true; public bool ShowGroupPanelColumnsAsSingleRow { get; set; }
        public bool ShowGroupedColumns { get; set; } public bool AllowCellMerge { get; set; } public int AutoCalcPreviewLineCount { get; set; } public bool AutoCalcPreviewLineCountBool { get; set; }
        public int BestFitMaxRowCount { get; set; } = -1; public Views.Grid.GridBestFitMode BestFitMode { get; set; } public DefaultBoolean ColumnHeaderAutoHeight { get; set; } public bool RowAutoHeight { get; set; }
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; } public bool ShowCardFieldBorders { get; set; } public bool ShowHorzLines { get; set; } = true; public bool ShowVertLines { get; set; } = true;
        public bool ShowPreview { get; set; } public bool ShowViewCaption { get; set; } public bool EnableAppearanceEvenRow { get; set; } public bool EnableAppearanceOddRow { get; set; } public bool ShowDetailButtons { get; set; } = true;
        public bool ShowChildrenInGroupPanel { get; set; } public bool ShowBands { get; set; } = true; public bool ShowCardCaption { get; set; } = true; public bool ShowLines { get; set; } = true; public bool ShowButtons { get; set; } = true;
        public bool ShowCardExpandButton { get; set; } = true; public bool ShowEmptyFields { get; set; } = true; public bool ShowHeaderPanel { get; set; } = true; public bool ShowFieldHints { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; } public Views.Grid.NewItemRowPosition NewItemRowPosition { get; set; } public int GroupFooterShowMode { get; set; }
        public Views.Layout.LayoutViewMode ViewMode { get; set; } public Views.Grid.DrawFocusRectStyle FocusRectStyle { get; set; } public Views.Layout.CardsAlignment CardsAlignment { get; set; }
    }
    public class ColumnViewOptionsSelection : ViewBaseOptions
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true; public bool EnableAppearanceFocusedRow { get; set; } = true; public bool MultiSelect { get; set; } public bool EnableAppearanceHideSelection { get; set; } = true;
        public Views.Grid.GridMultiSelectMode MultiSelectMode { get; set; } public DefaultBoolean ShowCheckBoxSelectorInColumnHeader { get; set; } public bool InvertSelection { get; set; } public bool UseIndicatorForSelection { get; set; } = true;
    }
    public class ColumnViewOptionsFilter : ViewBaseOptions
    {
        public bool AllowFilterEditor { get; set; } = true; public bool UseNewCustomFilterDialog { get; set; } public bool ShowAllTableValuesInFilterPopup { get; set; } public bool AllowColumnMRUFilterList { get; set; } = true;
        public bool AllowMRUFilterList { get; set; } = true; public bool AllowFilterIncrementalSearch { get; set; } = true; public int ColumnFilterPopupMaxRecordsCount { get; set; }
    }
    public class ColumnViewOptionsFind : ViewBaseOptions
    {
        public bool AlwaysVisible { get; set; } public int FindDelay { get; set; } = 1000; public string FindFilterColumns { get; set; } = "*"; public DevExpress.XtraEditors.FindMode FindMode { get; set; }
        public string FindNullPrompt { get; set; } public bool SearchInPreview { get; set; } public bool ShowClearButton { get; set; } = true; public bool ShowCloseButton { get; set; } = true; public bool ShowFindButton { get; set; } = true;
        public bool HighlightFindResults { get; set; } = true; public bool AllowFindPanel { get; set; } = true; public bool ClearFindOnClose { get; set; } = true;
    }
    public class OptionsColumnLayout { public bool AddNewColumns { get; set; } = true; public bool RemoveOldColumns { get; set; } = true; public bool StoreAllOptions { get; set; } public bool StoreAppearance { get; set; } public bool StoreLayout { get; set; } = true; }
    public class ColumnViewOptionsLayout { public string LayoutVersion { get; set; } public OptionsColumnLayout Columns { get; } = new OptionsColumnLayout(); public bool StoreDataSettings { get; set; } = true; public bool StoreVisualOptions { get; set; } = true; public bool StoreAllOptions { get; set; } public bool StoreAppearance { get; set; } }
    public class PageSettings { public bool Landscape { get; set; } public System.Drawing.Printing.PaperKind PaperKind { get; set; } = System.Drawing.Printing.PaperKind.A4; public System.Drawing.Printing.Margins Margins { get; set; } = new System.Drawing.Printing.Margins(); }
    public class ViewOptionsPrint : ViewBaseOptions
    {
        public bool AllowMultilineHeaders { get; set; } public PageSettings PageSettings { get; } = new PageSettings(); public DefaultBoolean PrintFilterHeaders { get; set; } public bool PrintPreview { get; set; }
        public string RtfReportFooter { get; set; } public string RtfReportHeader { get; set; } public bool UsePrintAppearance { get; set; } public VerticalContentSplitting VerticalContentSplitting { get; set; }
        public bool AutoWidth { get; set; } = true; public bool PrintHeader { get; set; } = true; public bool PrintFooter { get; set; } = true; public bool PrintGroupFooter { get; set; } = true; public bool EnableAppearanceEvenRow { get; set; }
        public bool PrintHorzLines { get; set; } = true; public bool PrintVertLines { get; set; } = true; public bool ExpandAllDetails { get; set; } public bool PrintDetails { get; set; } public bool PrintSelectedRowsOnly { get; set; }
        public bool PrintBandHeader { get; set; } = true; public bool ShowPrintExportProgress { get; set; } = true;
    }
    public class ViewOptionsClipboard : ViewBaseOptions
    {
        public DefaultBoolean AllowCopy { get; set; } public DevExpress.Export.ClipboardMode ClipboardMode { get; set; } public DefaultBoolean CopyColumnHeaders { get; set; } public DevExpress.Export.PasteMode PasteMode { get; set; }
        public DefaultBoolean AllowExcelFormat { get; set; } public DefaultBoolean AllowHtmlFormat { get; set; } public DefaultBoolean AllowRtfFormat { get; set; } public DefaultBoolean AllowTxtFormat { get; set; } public DefaultBoolean ShowProgress { get; set; }
    }
    public class ViewOptionsCustomization : ViewBaseOptions
    {
        public bool AllowColumnMoving { get; set; } = true; public bool AllowColumnResizing { get; set; } = true; public bool AllowEdit { get; set; } = true; public bool AllowFilter { get; set; } = true; public bool AllowGroup { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true; public bool AllowSort { get; set; } = true; public bool CustomizationFormSearchBoxVisible { get; set; } public DevExpress.Utils.Controls.SnapMode CustomizationFormSnapMode { get; set; }
        public bool DeferredUpdates { get; set; } public bool AllowBandMoving { get; set; } = true; public bool AllowBandResizing { get; set; } = true; public bool AllowChangeColumnParent { get; set; } public bool AllowChangeBandParent { get; set; }
        public bool ShowBandsInCustomizationForm { get; set; } = true; public bool AllowRowSizing { get; set; } public bool AllowHotTrackFields { get; set; } = true; public bool ShowGroupCardCaptions { get; set; } public bool ShowResetShrinkButtons { get; set; }
        public bool ShowGroupLayout { get; set; } public bool ShowGroupCards { get; set; } public bool ShowGroupFields { get; set; } public bool ShowGroupHiddenItems { get; set; } public bool ShowGroupLayoutTreeView { get; set; } public bool ShowGroupView { get; set; } public bool ShowSaveLoadLayoutButtons { get; set; }
    }
    public class ViewOptionsMenu : ViewBaseOptions { public bool EnableGroupPanelMenu { get; set; } = true; public bool ShowFooterItem { get; set; } public bool ShowGroupSummaryEditorItem { get; set; } public bool EnableColumnMenu { get; set; } = true; public bool EnableFooterMenu { get; set; } = true; public bool ShowAutoFilterRowItem { get; set; } = true; public bool ShowDateTimeGroupIntervalItems { get; set; } = true; public bool ShowAddNewSummaryItem { get; set; } }
    public class ViewOptionsDetail : ViewBaseOptions { public bool SmartDetailHeight { get; set; } public bool EnableMasterViewMode { get; set; } = true; public bool ShowDetailTabs { get; set; } = true; public bool AllowExpandEmptyDetails { get; set; } public bool AllowZoomDetail { get; set; } = true; }
    public class ViewOptionsEditForm : ViewBaseOptions { public string Caption { get; set; } public int EditFormColumnCount { get; set; } = 3; public int PopupEditFormWidth { get; set; } public DefaultBoolean Visible { get; set; } public int VisibleIndex { get; set; } public DefaultBoolean ShowOnDoubleClick { get; set; } public DefaultBoolean ShowOnEnterKey { get; set; } public DefaultBoolean ShowOnF2Key { get; set; } public DefaultBoolean ShowUpdateCancelPanel { get; set; } }
    public class ViewOptionsImageLoad : ViewBaseOptions { public ImageContentAnimationType AnimationType { get; set; } public bool AsyncLoad { get; set; } public bool CacheThumbnails { get; set; } = true; }

    // ---- events
    public class FocusedRowChangedEventArgs : EventArgs { public FocusedRowChangedEventArgs(int prev, int focused) { PrevFocusedRowHandle = prev; FocusedRowHandle = focused; } public int PrevFocusedRowHandle { get; } public int FocusedRowHandle { get; } }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);
    public class FocusedColumnChangedEventArgs : EventArgs { public FocusedColumnChangedEventArgs(GridColumn prev, GridColumn focused) { PrevFocusedColumn = prev; FocusedColumn = focused; } public GridColumn PrevFocusedColumn { get; } public GridColumn FocusedColumn { get; } }
    public delegate void FocusedColumnChangedEventHandler(object sender, FocusedColumnChangedEventArgs e);
    public class CellValueChangedEventArgs : EventArgs { public CellValueChangedEventArgs(int h, GridColumn c, object v) { RowHandle = h; Column = c; Value = v; } public int RowHandle { get; } public GridColumn Column { get; } public object Value { get; } }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);
    public class RowObjectEventArgs : EventArgs { public RowObjectEventArgs(int h, object row) { RowHandle = h; Row = row; } public int RowHandle { get; } public object Row { get; } }
    public delegate void RowObjectEventHandler(object sender, RowObjectEventArgs e);
    public class ValidateRowEventArgs : RowObjectEventArgs { public ValidateRowEventArgs(int h, object row) : base(h, row) { } public bool Valid { get; set; } = true; public string ErrorText { get; set; } = ""; }
    public delegate void ValidateRowEventHandler(object sender, ValidateRowEventArgs e);
    public class CustomColumnDataEventArgs : EventArgs
    {
        public CustomColumnDataEventArgs(GridColumn c, int listIndex, object value, bool get, object row) { Column = c; ListSourceRowIndex = listIndex; Value = value; IsGetData = get; Row = row; }
        public GridColumn Column { get; } public int ListSourceRowIndex { get; } public object Value { get; set; } public bool IsGetData { get; } public bool IsSetData => !IsGetData; public object Row { get; }
    }
    public delegate void CustomColumnDataEventHandler(object sender, CustomColumnDataEventArgs e);
    public class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public CustomColumnDisplayTextEventArgs(GridColumn c, object v, string text, int listIndex) { Column = c; Value = v; DisplayText = text; ListSourceRowIndex = listIndex; }
        public GridColumn Column { get; } public object Value { get; } public string DisplayText { get; set; } public int ListSourceRowIndex { get; } public int GroupRowHandle => 0; public bool IsForGroupRow => false;
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);
    public class RowFilterEventArgs : EventArgs { public RowFilterEventArgs(int listIndex) { ListSourceRow = listIndex; } public int ListSourceRow { get; } public bool Visible { get; set; } = true; public bool Handled { get; set; } }
    public delegate void RowFilterEventHandler(object sender, RowFilterEventArgs e);
    public class PrintInitializeEventArgs : EventArgs { public PrintInitializeEventArgs(object ps) { PrintingSystem = ps; } public object PrintingSystem { get; } }
    public delegate void PrintInitializeEventHandler(object sender, PrintInitializeEventArgs e);
    public class GridCell { public GridCell(int h, GridColumn c) { RowHandle = h; Column = c; } public int RowHandle { get; } public GridColumn Column { get; } }
}
