// Stand-in for DevExpress.XtraGrid.Columns and the concrete views (Grid, BandedGrid, Layout, Card, Tile) with their events and hit info.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid.Columns
{
    public enum FixedStyle { None, Left, Right }
    public enum AutoFilterCondition { Default, Like, Equals, Contains, BeginsWith }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true; public bool ReadOnly { get; set; } public bool AllowFocus { get; set; } = true; public DefaultBoolean AllowGroup { get; set; } public DefaultBoolean AllowMerge { get; set; }
        public bool AllowMove { get; set; } = true; public bool AllowSize { get; set; } = true; public DefaultBoolean AllowSort { get; set; } public bool FixedWidth { get; set; } public bool ShowCaption { get; set; } = true;
        public bool ShowInExpressionEditor { get; set; } = true; public bool TabStop { get; set; } = true; public bool ShowInCustomizationForm { get; set; } = true; public bool AllowShowHide { get; set; } = true; public bool Printable { get; set; } = true;
        public bool AllowIncrementalSearch { get; set; } = true; public bool ImmediateUpdateRowPosition { get; set; } = true; public bool ShowWordWrapInCaption { get; set; }
    }
    public class OptionsColumnFilter { public bool AllowAutoFilter { get; set; } = true; public bool AllowFilter { get; set; } = true; public AutoFilterCondition AutoFilterCondition { get; set; } public bool ImmediateUpdateAutoFilter { get; set; } = true; public bool ShowEmptyDateFilter { get; set; } }

    public class GridColumn : Component
    {
        int visibleIndex = -1, width = 75; bool visible; ColumnSortOrder sortOrder;
        public GridColumn() { Summary = new GridColumnSummaryItemCollection(this); }
        public string Name { get; set; } = "";
        string fieldName = "", caption = ""; RepositoryItem edit;
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(); } }
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public string CustomizationCaption { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public ColumnView View { get; internal set; }
        public int AbsoluteIndex => View?.Columns.IndexOf(this) ?? -1;
        public bool Visible
        {
            get => visible;
            set { if (visible == value) return; visible = value; if (!value) visibleIndex = -1; else if (visibleIndex < 0) visibleIndex = View?.Columns.Where(c => c != this && c.visible).Select(c => c.visibleIndex + 1).DefaultIfEmpty(0).Max() ?? 0; Changed(); }
        }
        public int VisibleIndex { get => visibleIndex; set { visibleIndex = value; visible = value >= 0; Changed(); } }
        public int Width { get => width; set { width = value; Changed(); } }
        internal void SetWidthSilent(int w) => width = w;
        public int MinWidth { get; set; } = 20; public int MaxWidth { get; set; }
        public UnboundColumnType UnboundType { get; set; }
        public string UnboundExpression { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo GroupFormat { get; } = new FormatInfo();
        public RepositoryItem ColumnEdit { get => edit; set { edit = value; Changed(); } }
        /// <summary>
        /// ColumnEdit is returned as it is, so this is null when no editor is assigned. DevExpress
        /// instead returns the default editor for the column's data type.
        /// </summary>
        public RepositoryItem RealColumnEdit => ColumnEdit;
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public Views.Base.ViewBaseOptionsEditForm OptionsEditForm { get; } = new Views.Base.ViewBaseOptionsEditForm();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public GridColumnSummaryItemCollection Summary { get; }
        public GridColumnSummaryItem SummaryItem { get { if (Summary.Count == 0) Summary.Add(new GridColumnSummaryItem()); return Summary[0] as GridColumnSummaryItem ?? new GridColumnSummaryItem(); } }
        public string SummaryText => Summary.Count == 0 ? "" : SummaryItem.GetDisplayText(SummaryItem.SummaryValue);
        public ColumnSortOrder SortOrder { get => sortOrder; set { sortOrder = value; if (value != ColumnSortOrder.None && SortIndex < 0) SortIndex = View?.Columns.Count(c => c.SortOrder != ColumnSortOrder.None) - 1 ?? 0; if (value == ColumnSortOrder.None) SortIndex = -1; View?.RefreshData(); } }
        internal void SortOrderSilent(ColumnSortOrder o) { sortOrder = o; if (o == ColumnSortOrder.None) SortIndex = -1; }
        public int SortIndex { get; set; } = -1;
        public ColumnSortMode SortMode { get; set; }
        public int GroupIndex { get; set; } = -1;
        public FixedStyle Fixed { get; set; }
        public int ImageIndex { get; set; } = -1;
        public StringAlignment ImageAlignment { get; set; }
        public int ColVIndex { get; set; }
        public bool ShowUnboundExpressionMenu { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public ColumnImageOptions ImageOptions { get; } = new ColumnImageOptions();
        public string FilterMode { get; set; }
        ColumnFilterInfo filterInfo = new ColumnFilterInfo();
        public ColumnFilterInfo FilterInfo { get => filterInfo; set { filterInfo = value ?? new ColumnFilterInfo(); View?.RefreshData(); } }
        public bool ReadOnly => OptionsColumn.ReadOnly;
        public Type ColumnType => View?.ColumnType(this) ?? typeof(object);
        public string GetCaption() => string.IsNullOrEmpty(Caption) ? FieldName : Caption;
        public string GetTextCaption() => GetCaption();
        /// <summary>
        /// BestFit does nothing in this stub, while in DevExpress it resizes the column to fit its
        /// content. GetBestWidth likewise just returns the current Width instead of a measured
        /// width.
        /// </summary>
        public void BestFit() { }
        public void ClearFilter() => FilterInfo = null;
        public int GetBestWidth() => Width;
        void Changed() => View?.ColumnsChanged();
        public override string ToString() => GetCaption();
    }
    public class ColumnImageOptions { public StringAlignment Alignment { get; set; } public Size SvgImageSize { get; set; } public Image Image { get; set; } public int ImageIndex { get; set; } = -1; }
    public enum ColumnFilterType { None, Value, Custom, AutoFilter }
    public class ColumnFilterInfo
    {
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(string filterString) { FilterString = filterString ?? ""; Type = ColumnFilterType.Custom; }
        public ColumnFilterInfo(ColumnFilterType type, object value, string filterString, string displayText) { Type = type; Value = value; FilterString = filterString ?? ""; DisplayText = displayText; }
        public ColumnFilterType Type { get; } public object Value { get; } public string FilterString { get; } = ""; public string DisplayText { get; }
    }

    public class GridColumnSummaryItemCollection : List<GridSummaryItem>
    {
        readonly GridColumn col; internal GridColumnSummaryItemCollection(GridColumn c) { col = c; }
        public new void Add(GridSummaryItem i) { if (string.IsNullOrEmpty(i.FieldName)) i.FieldName = col.FieldName; i.Owner = col; base.Add(i); }
        public GridColumnSummaryItem Add(SummaryItemType type) { var i = new GridColumnSummaryItem(type, col.FieldName, ""); Add(i); return i; }
        public GridColumnSummaryItem Add(SummaryItemType type, string field, string format) { var i = new GridColumnSummaryItem(type, field, format); Add(i); return i; }
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add(i); }
    }

    public class GridColumnCollection : List<GridColumn>
    {
        readonly ColumnView view; internal GridColumnCollection(ColumnView v) { view = v; }
        public ColumnView View => view;
        public GridColumn this[string field] => ColumnByFieldName(field) ?? ColumnByName(field);
        public GridColumn ColumnByFieldName(string f) => this.FirstOrDefault(c => string.Equals(c.FieldName, f, StringComparison.OrdinalIgnoreCase));
        public GridColumn ColumnByName(string n) => this.FirstOrDefault(c => string.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase));
        public new void Add(GridColumn c) { c.View = view; base.Add(c); view.ColumnsChanged(); }
        public GridColumn Add() { var c = view.NewColumn(); Add(c); return c; }
        public void AddRange(GridColumn[] cols) { foreach (var c in cols) { c.View = view; base.Add(c); } view.ColumnsChanged(); }
        public GridColumn AddField(string field) { var c = view.NewColumn(); c.FieldName = field; c.Name = "col" + field; Add(c); return c; }
        public GridColumn AddVisible(string field) { var c = AddField(field); c.Visible = true; return c; }
        public GridColumn AddVisible(string field, string caption) { var c = AddVisible(field); c.Caption = caption; return c; }
        public new void Remove(GridColumn c) { base.Remove(c); view.ColumnsChanged(); }
        public new void Clear() { base.Clear(); view.ColumnsChanged(); }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo() { }
        public GridColumnSortInfo(GridColumn c, ColumnSortOrder o) { Column = c; SortOrder = o; }
        public GridColumn Column { get; set; } public ColumnSortOrder SortOrder { get; set; }
    }
    public class GridColumnSortInfoCollection : List<GridColumnSortInfo>
    {
        readonly ColumnView view;
        internal GridColumnSortInfoCollection(ColumnView v) { view = v; base.AddRange(v.Columns.Where(c => c.SortOrder != ColumnSortOrder.None).OrderBy(c => c.SortIndex).Select(c => new GridColumnSortInfo(c, c.SortOrder))); }
        public new void Add(GridColumnSortInfo i) { i.Column.SortOrderSilent(i.SortOrder); i.Column.SortIndex = view.Columns.Count(c => c.SortOrder != ColumnSortOrder.None) - 1; view.RefreshData(); }
        public void Add(GridColumn c, ColumnSortOrder o) => Add(new GridColumnSortInfo(c, o));
        public void AddRange(GridColumnSortInfo[] items) { foreach (var i in items) Add(i); }
        public new void Clear() => view.ClearSorting();
        public void ClearAndAddRange(GridColumnSortInfo[] items) { Clear(); AddRange(items); }
    }

    public class LayoutViewColumn : GridColumn { public Views.Layout.LayoutViewField LayoutViewField { get; set; } public OptionsColumn OptionsField => OptionsColumn; }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public class ViewBaseOptionsEditForm { public string Caption { get; set; } public DefaultBoolean Visible { get; set; } public int VisibleIndex { get; set; } public int ColumnSpan { get; set; } public int RowSpan { get; set; } public bool StartNewRow { get; set; } public bool UseEditorColRowSpan { get; set; } = true; }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    using DevExpress.XtraGrid.Columns;
    public enum GridBestFitMode { Default, Fast, Full }
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum GridMultiSelectMode { RowSelect, CellSelect, CheckBoxRowSelect }
    public enum NewItemRowPosition { None, Top, Bottom }
    [Flags] public enum ScrollStyleFlags { None = 0, LiveVertScroll = 1, LiveHorzScroll = 2 }
    public enum GridState { Normal, Editing, ColumnDown, ColumnDragging, Selection, RowSizing }

    public class GridView : ColumnView
    {
        public GridView() { }
        public GridView(GridControl g) { GridControl = g; }
        public GridGroupSummaryItemCollection GroupSummary { get; } = new GridGroupSummaryItemCollection();
        public string GroupPanelText { get; set; }
        public string NewItemRowText { get; set; }
        public int RowHeight { get; set; } = -1;
        public int GroupRowHeight { get; set; } = -1;
        public int RowSeparatorHeight { get; set; }
        public int ColumnPanelRowHeight { get; set; } = -1;
        public int FooterPanelHeight { get; set; } = -1;
        public int IndicatorWidth { get; set; } = -1;
        public int FixedLineWidth { get; set; } = 2;
        public int LevelIndent { get; set; } = -1;
        public int PreviewIndent { get; set; } = -1;
        public int BestFitMaxRowCount { get; set; } = -1;
        public string PaintStyleName { get; set; }
        public string PreviewFieldName { get; set; }
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public ScrollStyleFlags ScrollStyle { get; set; }
        /// <summary>
        /// Only Normal or Editing is ever reported here. The dragging, sizing and selection states
        /// that DevExpress reports never occur.
        /// </summary>
        public GridState State => IsEditing ? GridState.Editing : GridState.Normal;
        public bool IsCustomizationMode => false;
        public int SortedColumnsCount => Columns.Count(c => c.SortOrder != DevExpress.Data.ColumnSortOrder.None);
        public int GroupCount => Columns.Count(c => c.GroupIndex >= 0);
        /// <summary>
        /// The group members here do nothing. IsExpanded is always true, expand and collapse are
        /// no-ops, group values are null, and every row is at level 0 with no parent or children.
        /// DevExpress instead builds and navigates real group rows.
        /// </summary>
        public bool IsExpanded(int h) => true;
        public void ExpandAllGroups() { } public void CollapseAllGroups() { } public void ExpandGroupRow(int h) { } public void CollapseGroupRow(int h) { }
        public object GetGroupRowValue(int h) => null; public object GetGroupRowValue(int h, GridColumn c) => null;
        public int GetParentRowHandle(int h) => InvalidRowHandle;
        public int GetChildRowHandle(int h, int i) => h;
        public int GetChildRowCount(int h) => 0;
        public int GetRowLevel(int h) => 0;
        public object GetRowSummaryItem(int h, GridColumn c) => null;
        /// <summary>
        /// Customization and filter editor forms are never shown in this stub, unlike DevExpress,
        /// which opens them.
        /// </summary>
        public void ShowCustomization() { } public void HideCustomization() { } public void ShowCustomizationForm() { } public void HideCustomizationForm() { }
        public void ShowFilterEditor(GridColumn c) { }
        /// <summary>
        /// ZoomView does nothing here, unlike DevExpress, where it maximizes a detail view.
        /// </summary>
        public void ZoomView() { }
        public void PasteFromClipboard()
        {
            string text; try { text = Clipboard.GetText(); } catch (Exception) { return; }
            var vis = VisibleColumnsInOrder(); int h = FocusedRowHandle, k0 = Math.Max(0, vis.IndexOf(FocusedColumn));
            foreach (var line in text.Replace("\r", "").Split('\n').Where(l => l.Length > 0))
            {
                if (h < 0 || h >= RowCount) { if (OptionsClipboard.PasteMode != DevExpress.Export.PasteMode.Append) break; AddNewRow(); h = FocusedRowHandle; }
                var cells = line.Split('\t');
                for (int k = 0; k < cells.Length && k0 + k < vis.Count; k++) if (!CellReadOnly(vis[k0 + k])) SetRowCellValue(h, vis[k0 + k], cells[k]);
                UpdateCurrentRow(); h++;
            }
        }
        public void BestFitColumns() => BestFitColumns(false);
        /// <summary>
        /// The argument is ignored. DataGridView auto-sizes every column to all cells, and the
        /// resulting widths are copied back to the columns without raising their change events.
        /// </summary>
        public void BestFitColumns(bool _)
        {
            var t = Shown;
            if (t != null) { t.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); var vis = VisibleColumnsInOrder(); for (int k = 0; k < vis.Count && k < t.Columns.Count; k++) vis[k].SetWidthSilent(t.Columns[k].Width); SyncFooter(); }
        }
        public int CalcColumnBestWidth(GridColumn c)
        {
            using (var f = new Font(SystemFonts.DefaultFont, FontStyle.Regular))
            {
                int w = TextRenderer.MeasureText(c.GetCaption(), f).Width;
                for (int h = 0; h < RowCount; h++) w = Math.Max(w, TextRenderer.MeasureText(GetRowCellDisplayText(h, c), f).Width);
                return w + 12;
            }
        }
        public GridViewOptionsNavigation OptionsNavigation { get; } = new GridViewOptionsNavigation();
        public GridViewOptionsHint OptionsHint { get; } = new GridViewOptionsHint();

        public event RowStyleEventHandler RowStyle;
        public event RowCellStyleEventHandler RowCellStyle;
        public event RowCellCustomDrawEventHandler CustomDrawCell;
        public event RowCellClickEventHandler RowCellClick, RowClick;
        public event CustomRowCellEditEventHandler CustomRowCellEdit, CustomRowCellEditForEditing;
        public event RowHeightEventHandler CalcRowHeight;
        public event EventHandler ColumnWidthChanged, GroupRowCollapsed, GroupRowExpanded;
        public event ColumnEventHandler ColumnPositionChanged;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event CustomDrawEventHandler CustomDrawFooter, CustomDrawRowIndicator, CustomDrawColumnHeader, CustomDrawFooterCell, CustomDrawGroupRow;

        internal override void StyleRow(DataGridViewRow r, int h)
        {
            if (RowHeight > 0 || CalcRowHeight != null)
            {
                var he = new RowHeightEventArgs(h, RowHeight > 0 ? RowHeight : high); CalcRowHeight?.Invoke(this, he);
                if (he.RowHeight > 0) r.Height = he.RowHeight;
            }
            if (RowStyle != null)
            {
                var e = new RowStyleEventArgs(h); RowStyle(this, e);
                if (!e.Appearance.BackColor.IsEmpty) r.DefaultCellStyle.BackColor = e.Appearance.BackColor;
                if (!e.Appearance.ForeColor.IsEmpty) r.DefaultCellStyle.ForeColor = e.Appearance.ForeColor;
                if (e.Appearance.Options.UseFont) r.DefaultCellStyle.Font = e.Appearance.Font;
            }
            if (RowCellStyle != null || CustomRowCellEdit != null)
            {
                var vis = VisibleColumnsInOrder();
                for (int k = 0; k < vis.Count && k < r.Cells.Count; k++)
                {
                    if (CustomRowCellEdit != null) CustomRowCellEdit(this, new CustomRowCellEditEventArgs(h, vis[k], vis[k].ColumnEdit));
                    if (RowCellStyle == null) continue;
                    var e = new RowCellStyleEventArgs(h, vis[k], GetRowCellValue(h, vis[k])); RowCellStyle(this, e);
                    if (!e.Appearance.BackColor.IsEmpty) r.Cells[k].Style.BackColor = e.Appearance.BackColor;
                    if (!e.Appearance.ForeColor.IsEmpty) r.Cells[k].Style.ForeColor = e.Appearance.ForeColor;
                    if (e.Appearance.Options.UseFont) r.Cells[k].Style.Font = e.Appearance.Font;
                }
            }
        }
        internal override RepositoryItem EditorFor(int r, GridColumn c)
        {
            var e = new CustomRowCellEditEventArgs(r, c, c.ColumnEdit);
            CustomRowCellEdit?.Invoke(this, e); CustomRowCellEditForEditing?.Invoke(this, e);
            return e.RepositoryItem;
        }
        internal override void UiCellClick(int r, int k, MouseEventArgs m)
        {
            var vis = VisibleColumnsInOrder(); var c = k >= 0 && k < vis.Count ? vis[k] : null;
            var e = new RowCellClickEventArgs(m, r, c, c == null ? null : GetRowCellValue(r, c));
            RowCellClick?.Invoke(this, e); RowClick?.Invoke(this, e);
        }
    }

    public class GridViewOptionsNavigation { public bool AutoFocusNewRow { get; set; } public bool AutoMoveRowFocus { get; set; } = true; public bool EnterMoveNextColumn { get; set; } public bool UseTabKey { get; set; } = true; }
    public class GridViewOptionsHint { public bool ShowCellHints { get; set; } = true; public bool ShowColumnHeaderHints { get; set; } = true; public bool ShowFooterHints { get; set; } = true; }

    /// <summary>
    /// State is fixed to Default in this stub. In DevExpress it reports whether the row is focused
    /// or selected.
    /// </summary>
    public class RowStyleEventArgs : EventArgs { public RowStyleEventArgs(int h) { RowHandle = h; } public int RowHandle { get; } public AppearanceObject Appearance { get; } = new AppearanceObject(); public bool HighPriority { get; set; } public DevExpress.XtraGrid.Views.Grid.ViewInfo.GridRowCellState State => 0; }
    public delegate void RowStyleEventHandler(object sender, RowStyleEventArgs e);
    /// <summary>
    /// As for rows, the cell State is always Default here.
    /// </summary>
    public class RowCellStyleEventArgs : EventArgs { public RowCellStyleEventArgs(int h, GridColumn c, object v) { RowHandle = h; Column = c; CellValue = v; } public int RowHandle { get; } public GridColumn Column { get; } public object CellValue { get; } public AppearanceObject Appearance { get; } = new AppearanceObject(); public DevExpress.XtraGrid.Views.Grid.ViewInfo.GridRowCellState State => 0; }
    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);
    public class RowCellCustomDrawEventArgs : EventArgs { public int RowHandle { get; set; } public GridColumn Column { get; set; } public object CellValue { get; set; } public string DisplayText { get; set; } public AppearanceObject Appearance { get; } = new AppearanceObject(); public Rectangle Bounds { get; set; } public Graphics Graphics { get; set; } public bool Handled { get; set; } }
    public delegate void RowCellCustomDrawEventHandler(object sender, RowCellCustomDrawEventArgs e);
    public class CustomDrawEventArgs : EventArgs { public Rectangle Bounds { get; set; } public Graphics Graphics { get; set; } public bool Handled { get; set; } public AppearanceObject Appearance { get; } = new AppearanceObject(); }
    public delegate void CustomDrawEventHandler(object sender, CustomDrawEventArgs e);
    public class RowCellClickEventArgs : MouseEventArgs { public RowCellClickEventArgs(MouseEventArgs m, int h, GridColumn c, object v) : base(m.Button, m.Clicks, m.X, m.Y, m.Delta) { RowHandle = h; Column = c; CellValue = v; } public int RowHandle { get; } public GridColumn Column { get; } public object CellValue { get; } public bool Handled { get; set; } }
    public delegate void RowCellClickEventHandler(object sender, RowCellClickEventArgs e);
    public class CustomRowCellEditEventArgs : EventArgs { public CustomRowCellEditEventArgs(int h, GridColumn c, RepositoryItem item) { RowHandle = h; Column = c; RepositoryItem = item; } public int RowHandle { get; } public GridColumn Column { get; } public RepositoryItem RepositoryItem { get; set; } public object CellValue => Column?.View?.GetRowCellValue(RowHandle, Column); }
    public delegate void CustomRowCellEditEventHandler(object sender, CustomRowCellEditEventArgs e);
    public class RowHeightEventArgs : EventArgs { public RowHeightEventArgs(int h, int height) { RowHandle = h; RowHeight = height; } public int RowHandle { get; } public int RowHeight { get; set; } }
    public delegate void RowHeightEventHandler(object sender, RowHeightEventArgs e);
    public class InitNewRowEventArgs : EventArgs { public InitNewRowEventArgs(int h) { RowHandle = h; } public int RowHandle { get; } }
    public delegate void InitNewRowEventHandler(object sender, InitNewRowEventArgs e);
    public class ColumnEventArgs : EventArgs { public ColumnEventArgs(GridColumn c) { Column = c; } public GridColumn Column { get; } }
    public delegate void ColumnEventHandler(object sender, ColumnEventArgs e);
    public enum GridMenuType { User, Summary, Column, Group, Row }
    public class PopupMenuShowingEventArgs : EventArgs { public GridMenuType MenuType { get; set; } public ViewInfo.GridHitInfo HitInfo { get; set; } public Point Point { get; set; } public bool Allow { get; set; } = true; }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    using DevExpress.XtraGrid.Columns;
    public enum GridHitTest { None, Column, ColumnEdge, ColumnButton, ColumnFilterButton, ColumnPanel, RowCell, RowIndicator, RowGroupButton, Row, RowPreview, EmptyRow, GroupPanel, Footer, FilterPanel, VScrollBar, HScrollBar }
    [Flags] public enum GridRowCellState { Default = 0, Focused = 1, Selected = 2, FocusedCell = 4, Dirty = 8 }
    public class GridHitInfo
    {
        public int RowHandle { get; set; } = GridControl.InvalidRowHandle;
        public GridColumn Column { get; set; }
        public GridHitTest HitTest { get; set; }
        public Point HitPoint { get; set; }
        public GridView View { get; set; }
        public bool InRow => HitTest == GridHitTest.RowCell || HitTest == GridHitTest.RowIndicator || HitTest == GridHitTest.Row;
        public bool InRowCell => HitTest == GridHitTest.RowCell;
        public bool InColumn => HitTest == GridHitTest.Column;
        public bool InColumnPanel => HitTest == GridHitTest.Column || HitTest == GridHitTest.ColumnPanel;
        public bool InGroupPanel => HitTest == GridHitTest.GroupPanel;
        public bool InFilterPanel => HitTest == GridHitTest.FilterPanel;
        public bool InFooter => HitTest == GridHitTest.Footer;
        /// <summary>
        /// InGroupRow is always false in this stub. In DevExpress it is true when the hit point is
        /// over a group row.
        /// </summary>
        public bool InGroupRow => false;
        public bool IsValid => HitTest != GridHitTest.None;
    }
    public class GridViewInfo
    {
        readonly GridView view; internal GridViewInfo(GridView v) { view = v; }
        public GridView View => view;
        public Rectangle ViewRects => view.GridControl?.ClientRectangle ?? Rectangle.Empty;
        public GridColumnInfoArgs GetColumnInfo(GridColumn c)
        {
            var t = view.GridControl?.Table; int k = view.VisibleColumnsInOrder().IndexOf(c);
            var r = t == null || k < 0 || k >= t.Columns.Count ? Rectangle.Empty : t.GetCellDisplayRectangle(k, -1, false); if (t != null) r.Offset(t.Location);
            return new GridColumnInfoArgs { Column = c, Bounds = r, CaptionRect = r };
        }
        public ColumnsInfoList ColumnsInfo => new ColumnsInfoList(this);
        public GridSelectionInfo SelectionInfo { get; } = new GridSelectionInfo();
        public Rectangle GetCellBounds(int h, GridColumn c)
        {
            var t = view.GridControl?.Table; int k = view.VisibleColumnsInOrder().IndexOf(c);
            if (t == null || k < 0 || h < 0 || h >= t.Rows.Count) return Rectangle.Empty;
            var r = t.GetCellDisplayRectangle(k, h, false); r.Offset(t.Location); return r;
        }
    }
    public class ColumnsInfoList { readonly GridViewInfo vi; internal ColumnsInfoList(GridViewInfo v) { vi = v; } public GridColumnInfoArgs this[GridColumn c] => vi.GetColumnInfo(c); }
    public class GridSelectionInfo { public void ClearPressedInfo() { } }
    public class GridColumnInfoArgs { public GridColumn Column { get; set; } public Rectangle Bounds { get; set; } public Rectangle CaptionRect { get; set; } public string Caption => Column?.GetCaption(); }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    using DevExpress.XtraGrid.Columns;
    public class BandedGridColumn : GridColumn
    {
        public GridBand OwnerBand { get; set; }
        public int RowIndex { get; set; }
        public int RowCount { get; set; } = 1;
        public bool AutoFillDown { get; set; }
        public new int ColVIndex { get; set; }
    }
    public class BandedGridColumnCollection : List<BandedGridColumn>
    {
        readonly GridBand band; internal BandedGridColumnCollection(GridBand b) { band = b; }
        public new void Add(BandedGridColumn c) { c.OwnerBand = band; base.Add(c); }
        public void AddRange(BandedGridColumn[] cols) { foreach (var c in cols) Add(c); }
    }
    public class OptionsBand { public bool AllowMove { get; set; } = true; public bool AllowPress { get; set; } = true; public bool AllowSize { get; set; } = true; public bool FixedWidth { get; set; } public bool ShowCaption { get; set; } = true; public bool AllowHotTrack { get; set; } = true; public bool ShowInCustomizationForm { get; set; } = true; }
    public class GridBand : Component
    {
        public GridBand() { Columns = new BandedGridColumnCollection(this); Children = new GridBandCollection(null, this); }
        public string Name { get; set; } public string Caption { get; set; } public string CustomizationCaption { get; set; } public string ToolTip { get; set; }
        public bool Visible { get; set; } = true; public int VisibleIndex { get; set; } public int Width { get; set; } = 75; public int MinWidth { get; set; } public int RowCount { get; set; } = 1;
        public FixedStyle Fixed { get; set; } public object Tag { get; set; } public int ImageIndex { get; set; } = -1; public StringAlignment ImageAlignment { get; set; } public int Index => ParentBand?.Children.IndexOf(this) ?? -1;
        public GridBand ParentBand { get; internal set; }
        public BandedGridColumnCollection Columns { get; }
        public GridBandCollection Children { get; }
        public OptionsBand OptionsBand { get; } = new OptionsBand();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public bool HasChildren => Children.Count > 0;
        internal IEnumerable<GridColumn> AllColumns() => !Visible ? Enumerable.Empty<GridColumn>() : Columns.Where(c => c.Visible).OrderBy(c => c.RowIndex).ThenBy(c => c.ColVIndex).Cast<GridColumn>().Concat(Children.SelectMany(b => b.AllColumns()));
    }
    public class GridBandCollection : List<GridBand>
    {
        readonly BandedGridView view; readonly GridBand parent;
        internal GridBandCollection(BandedGridView v, GridBand p) { view = v; parent = p; }
        public new void Add(GridBand b) { b.ParentBand = parent; base.Add(b); view?.ColumnsChanged(); }
        public GridBand AddBand(string caption) { var b = new GridBand { Caption = caption }; Add(b); return b; }
        public void AddRange(GridBand[] bands) { foreach (var b in bands) { b.ParentBand = parent; base.Add(b); } view?.ColumnsChanged(); }
        public GridBand this[string name] => this.FirstOrDefault(b => b.Name == name || b.Caption == name);
        public int VisibleBandCount => this.Count(b => b.Visible);
    }
    public class BandedGridView : GridView
    {
        public BandedGridView() { Bands = new GridBandCollection(this, null); }
        public GridBandCollection Bands { get; }
        public int BandPanelRowHeight { get; set; } = -1;
        public int MinBandPanelRowCount { get; set; } = 1;
        internal override GridColumn NewColumn() => new BandedGridColumn();
        internal override List<GridColumn> VisibleColumnsInOrder()
        {
            var inBands = Bands.SelectMany(b => b.AllColumns()).ToList();
            return inBands.Count > 0 || Bands.Count > 0 ? inBands.Concat(base.VisibleColumnsInOrder().Where(c => !(c is BandedGridColumn bc) || bc.OwnerBand == null)).Distinct().ToList() : base.VisibleColumnsInOrder();
        }
    }
    public class AdvBandedGridView : BandedGridView { public AdvBandedGridView() { } public AdvBandedGridView(GridControl g) { GridControl = g; } }
}

namespace DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
{
    /// <summary>
    /// InBandPanel is always false here. In DevExpress it is true when the hit point is over the
    /// band headers.
    /// </summary>
    public class BandedGridHitInfo : DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo { public GridBand Band { get; set; } public bool InBandPanel => false; }
}

namespace DevExpress.XtraGrid.Views.Card
{
    public class CardView : ColumnView
    {
        public CardView() { } public CardView(GridControl g) { GridControl = g; }
        public int CardWidth { get; set; } = 200; public int CardInterval { get; set; } = 10; public int MaximumCardColumns { get; set; } = -1; public int MaximumCardRows { get; set; } = -1;
        public string CardCaptionFormat { get; set; } public int FocusedCardTopFieldIndex { get; set; }
    }
}

namespace DevExpress.XtraGrid.Views.Tile
{
    public class TileViewColumn : DevExpress.XtraGrid.Columns.GridColumn { }
    public class TileView : ColumnView { internal override DevExpress.XtraGrid.Columns.GridColumn NewColumn() => new TileViewColumn(); }
}
