// Stand-in for DevExpress.XtraGrid (GridControl, columns, summaries): shows its MainView's rows in a WinForms DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraGrid
{
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }

    public class GridControl : UserControl, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue, NewItemRowHandle = int.MinValue + 1, AutoFilterRowHandle = int.MinValue + 2;
        internal readonly GridTable Table = new GridTable { Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, RowHeadersWidth = 24, SelectionMode = DataGridViewSelectionMode.RowHeaderSelect };
        internal readonly DataGridView Footer = new DataGridView { Dock = DockStyle.Bottom, Height = 24, ReadOnly = true, ColumnHeadersVisible = false, RowHeadersWidth = 24, AllowUserToAddRows = false, Visible = false, ScrollBars = ScrollBars.None };
        internal readonly TextBox FindBox = new TextBox { Dock = DockStyle.Top, Visible = false };
        readonly Panel navPanel = new Panel { Dock = DockStyle.Bottom, Height = 24, Visible = false };
        readonly Label navLabel = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleLeft };
        object dataSource; string dataMember = ""; BaseView mainView; bool useNav;

        public GridControl()
        {
            Controls.Add(Table); Controls.Add(FindBox); Controls.Add(Footer); Controls.Add(navPanel);
            foreach (var t in new[] { "-", "+", ">|", ">", "<", "|<" })
            {
                var b = new Button { Text = t, Dock = DockStyle.Left, Width = 28, Tag = t }; navPanel.Controls.Add(b);
                b.Click += (s, e) => { if (FocusedView is ColumnView v) { if (t == "|<") v.MoveFirst(); else if (t == "<") v.MovePrev(); else if (t == ">") v.MoveNext(); else if (t == ">|") v.MoveLast(); else if (t == "+") v.AddNewRow(); else v.DeleteSelectedRows(); } };
            }
            navPanel.Controls.Add(navLabel); navLabel.BringToFront();
            FindBox.TextChanged += (s, e) => (MainView as ColumnView)?.ApplyFindFilter(FindBox.Text);
            Table.CurrentCellChanged += (s, e) => { if (!Table.Rebinding) View?.UiCurrentCell(); };
            Table.Rebound = () => View?.ShowFocus();
            Table.CellBeginEdit += (s, e) => { if (View != null && !View.UiBeginEdit(e.RowIndex, e.ColumnIndex)) e.Cancel = true; };
            Table.EditingControlShowing += (s, e) => View?.UiShownEditor();
            Table.CellEndEdit += (s, e) => View?.UiEdited(e.RowIndex, e.ColumnIndex);
            Table.DataError += (s, e) => e.ThrowException = false;
            Table.ColumnHeaderMouseClick += (s, e) => View?.UiHeaderClick(e.ColumnIndex, e);
            Table.ColumnWidthChanged += (s, e) => View?.UiColumnWidth(e.Column.Index, e.Column.Width);
            Table.CellMouseClick += (s, e) =>
            {
                if (e.RowIndex < 0) return;
                View?.UiCellClick(e.RowIndex, e.ColumnIndex, Outer(e));
                if (e.Button == MouseButtons.Left && e.ColumnIndex >= 0 && Table.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewCheckBoxCell) { View?.UiToggle(e.RowIndex, e.ColumnIndex); return; }
                var was = Table.DownCell; Table.DownCell = Point.Empty;
                if (was == new Point(e.ColumnIndex + 1, e.RowIndex + 1) && e.Button == MouseButtons.Left && e.ColumnIndex >= 0 && !Table.IsCurrentCellInEditMode && View?.UiReadOnly(e.ColumnIndex) == false) Table.BeginEdit(true);
            };
            Table.Click += (s, e) => OnClick(e);
            Table.DoubleClick += (s, e) => OnDoubleClick(e);
            Table.MouseClick += (s, e) => { View?.RaiseClick(Outer(e)); OnMouseClick(Outer(e)); };
            Table.MouseDoubleClick += (s, e) => { View?.RaiseDoubleClick(Outer(e)); OnMouseDoubleClick(Outer(e)); };
            Table.KeyDown += (s, e) => { if (e.KeyData == (Keys.Control | Keys.F) && View != null && View.OptionsFind.AllowFindPanel) { FindBox.Visible = true; FindBox.Focus(); } };
            FindBox.KeyDown += (s, e) => { if (e.KeyCode == Keys.Escape) { FindBox.Text = ""; Table.Focus(); } else if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Enter) Table.Focus(); };
            Table.PreviewKey = e => { View?.RaiseKeyDown(e); if (!e.Handled) OnKeyDown(e); return e.Handled; };
            Table.KeyDown += (s, e) => { if (e.KeyData == Table.Raised) { Table.Raised = Keys.None; return; } View?.RaiseKeyDown(e); if (!e.Handled) OnKeyDown(e); if (!e.Handled && e.KeyData == (Keys.Control | Keys.Delete) && View is ColumnView v && v.OptionsBehavior.AllowDeleteRows != DefaultBoolean.False && v.OptionsBehavior.Editable) v.DeleteSelectedRows(); };
            Footer.DefaultCellStyle.SelectionBackColor = Footer.DefaultCellStyle.BackColor = SystemColors.Control;
            Footer.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText;
            Table.KeyUp += (s, e) => { View?.RaiseKeyUp(e); if (!e.Handled) OnKeyUp(e); };
            Table.KeyPress += (s, e) => { View?.RaiseKeyPress(e); if (!e.Handled) OnKeyPress(e); };
            Table.MouseDown += (s, e) => { if (!Table.Focused) Table.Focus(); View?.RaiseMouse(0, Outer(e)); OnMouseDown(Outer(e)); };
            Table.MouseUp += (s, e) => { View?.RaiseMouse(1, Outer(e)); OnMouseUp(Outer(e)); };
            Table.MouseMove += (s, e) => View?.RaiseMouse(2, Outer(e));
            Table.MouseWheel += (s, e) => View?.RaiseMouse(3, Outer(e));
            Table.Enter += (s, e) => View?.RaiseFocus(true);
            Table.Leave += (s, e) => View?.RaiseFocus(false);
        }
        ColumnView View => mainView as ColumnView;
        // the views' mouse events carry the editors library's DXMouseEventArgs when it has one
        static readonly Type dxMouse = Type.GetType("DevExpress.Utils.DXMouseEventArgs, DevExpress");
        MouseEventArgs Outer(MouseEventArgs e)
        {
            var p = PointToClient(Table.PointToScreen(e.Location));
            try { if (dxMouse != null) return (MouseEventArgs)Activator.CreateInstance(dxMouse, e.Button, e.Clicks, p.X, p.Y, e.Delta); } catch (MissingMethodException) { }
            return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
        }

        [DefaultValue(null)] public object DataSource { get => dataSource; set { dataSource = value; (mainView as ColumnView)?.DataChanged(true); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; (mainView as ColumnView)?.DataChanged(true); } }
        public BaseView MainView { get => mainView; set { mainView = value; if (value != null) { value.GridControl = this; if (!ViewCollection.Contains(value)) ViewCollection.Add(value); (value as ColumnView)?.DataChanged(true); } } }
        /// <summary>
        /// Setting FocusedView is ignored in this stub, and the getter always returns MainView. In
        /// DevExpress the property can be assigned, and a detail view can become the focused view.
        /// </summary>
        public BaseView FocusedView { get => mainView; set { } }
        public BaseView DefaultView => mainView;
        public List<BaseView> Views => ViewCollection;
        public ViewRepository ViewCollection { get; } = new ViewRepository();
        public RepositoryItemList RepositoryItems { get; } = new RepositoryItemList();
        public GridLevelNode LevelTree { get; } = new GridLevelNode();
        public GridNavigator EmbeddedNavigator { get; } = new GridNavigator();
        public bool UseEmbeddedNavigator { get => useNav; set { useNav = value; navPanel.Visible = value; } }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public object MenuManager { get; set; }
        public bool ShowOnlyPredefinedDetails { get; set; }
        /// <summary>
        /// This is fixed to true in this stub. In DevExpress it is false when the printing library
        /// is not available.
        /// </summary>
        public bool IsPrintingAvailable => true;

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Table.Focus(); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); View?.ColumnsChanged(); View?.EnsureRows(); }
        internal void UpdateNavigator(int pos, int count)
        {
            foreach (Control b in navPanel.Controls) if (b.Tag is string t && (t == "+" || t == "-"))
                    b.Visible = View != null && View.OptionsBehavior.Editable && (t == "+" ? EmbeddedNavigator.Buttons.Append.Visible && View.OptionsBehavior.AllowAddRows != DefaultBoolean.False : EmbeddedNavigator.Buttons.Remove.Visible && View.OptionsBehavior.AllowDeleteRows != DefaultBoolean.False);
            var fmt = string.IsNullOrEmpty(EmbeddedNavigator.TextStringFormat) ? "{0} / {1}" : EmbeddedNavigator.TextStringFormat;
            navLabel.Text = string.Format(fmt, pos + 1, count);
        }
        /// <summary>
        /// BeginInit does nothing here, and only EndInit acts, by refreshing the main view's rows.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { (mainView as ColumnView)?.DataChanged(false); }
        /// <summary>
        /// BeginUpdate locks nothing in this stub, while in DevExpress it suspends repainting until
        /// EndUpdate is called. Here EndUpdate only reloads the data source.
        /// </summary>
        public void BeginUpdate() { } public void EndUpdate() { RefreshDataSource(); }
        public void ForceInitialize() => (mainView as ColumnView)?.EnsureRows();
        public void RefreshDataSource() => (mainView as ColumnView)?.DataChanged(false);
        public void ShowPrintPreview() => mainView?.ShowPrintPreview();
        /// <summary>
        /// This shows the same preview as ShowPrintPreview, not the ribbon preview form that
        /// DevExpress opens.
        /// </summary>
        public void ShowRibbonPrintPreview() => mainView?.ShowPrintPreview();
        public void Print() => mainView?.Print();
        public void ExportToXlsx(string path) => mainView?.ExportToXlsx(path);
        /// <summary>
        /// The options argument is ignored in this stub, while DevExpress uses it to control the
        /// export.
        /// </summary>
        public void ExportToXlsx(string path, object options) => mainView?.ExportToXlsx(path);
        public void ExportToXls(string path) => mainView?.ExportToXls(path);
        /// <summary>
        /// As with the XLSX overload, the options argument is ignored here.
        /// </summary>
        public void ExportToXls(string path, object options) => mainView?.ExportToXls(path);
        public void ExportToPdf(string path) => mainView?.ExportToPdf(path);
        public void ExportToHtml(string path) => mainView?.ExportToHtml(path);
        public void ExportToCsv(string path) => mainView?.ExportToCsv(path);
        public void ExportToText(string path) => mainView?.ExportToText(path);
        public void ExportToDocx(string path) => mainView?.ExportToDocx(path);
        public void ExportToRtf(string path) => mainView?.ExportToRtf(path);

        public class ViewRepository : List<BaseView> { internal ViewRepository() { } public void AddRange(BaseView[] views) => base.AddRange(views); }
    }

    // Mono's grid moves its current cell to the first one when its binding context changes; the view keeps its own focus
    // keys the grid itself would take (Enter, arrows, Tab...) reach the view's KeyDown first; Enter ends an edit and stays on the row
    internal class GridTable : DataGridView
    {
        // the focused cell (column + 1, row + 1) as a mouse button went down: the view may show its rows anew before it goes up (a MouseDown handler's LayoutChanged)
        internal Point DownCell;
        protected override void OnMouseDown(MouseEventArgs e) { DownCell = CurrentCell == null ? Point.Empty : new Point(CurrentCell.ColumnIndex + 1, CurrentCell.RowIndex + 1); base.OnMouseDown(e); }
        internal bool Rebinding; internal Action Rebound; internal Func<KeyEventArgs, bool> PreviewKey; internal Keys Raised; internal bool EnterMovesNext;
        static bool Nav(Keys k) { k &= Keys.KeyCode; return k == Keys.Enter || k == Keys.Escape || k == Keys.Tab || k == Keys.Up || k == Keys.Down || k == Keys.Left || k == Keys.Right || k == Keys.PageUp || k == Keys.PageDown || k == Keys.Home || k == Keys.End || k == Keys.Delete || k == Keys.F2; }
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (!IsCurrentCellInEditMode && Nav(keyData) && PreviewKey != null) { Raised = keyData; if (PreviewKey(new KeyEventArgs(keyData))) return true; }
            return base.ProcessCmdKey(ref msg, keyData);
        }
        protected override bool ProcessDialogKey(Keys keyData)
        {
            if ((keyData & Keys.KeyCode) == Keys.Enter && (keyData & (Keys.Control | Keys.Alt)) == 0)
            {
                if (IsCurrentCellInEditMode) EndEdit();
                else if (EnterMovesNext && CurrentCell != null && CurrentCell.ColumnIndex < ColumnCount - 1) CurrentCell = Rows[CurrentCell.RowIndex].Cells[CurrentCell.ColumnIndex + 1];
                return true;
            }
            return base.ProcessDialogKey(keyData);
        }
        protected override void OnBindingContextChanged(EventArgs e) { Rebinding = true; try { base.OnBindingContextChanged(e); } finally { Rebinding = false; } Rebound?.Invoke(); }
    }

    public class RepositoryItemList : List<RepositoryItem> { public void AddRange(RepositoryItem[] items) => base.AddRange(items); }

    public class NavigatorButton { public bool Visible { get; set; } = true; public bool Enabled { get; set; } = true; public string Hint { get; set; } }
    public class NavigatorButtons
    {
        public readonly NavigatorButton First = new NavigatorButton(), Prev = new NavigatorButton(), Next = new NavigatorButton(), Last = new NavigatorButton(), Append = new NavigatorButton(), Remove = new NavigatorButton(),
            Edit = new NavigatorButton(), EndEdit = new NavigatorButton(), CancelEdit = new NavigatorButton(), NextPage = new NavigatorButton(), PrevPage = new NavigatorButton();
    }
    public class GridNavigator
    {
        public NavigatorButtons Buttons { get; } = new NavigatorButtons();
        public string TextStringFormat { get; set; }
        public Padding Margin { get; set; }
        public DevExpress.XtraEditors.Controls.BorderStyles ButtonStyle { get; set; }
        public bool AllowDrop { get; set; }
    }

    public class GridLevelNode
    {
        public GridLevelNode() { }
        public string RelationName { get; set; }
        public BaseView LevelTemplate { get; set; }
        public GridLevelNodeCollection Nodes { get; } = new GridLevelNodeCollection();
    }
    public class GridLevelNodeCollection : List<GridLevelNode> { public void AddRange(GridLevelNode[] n) => base.AddRange(n); public GridLevelNode Add(string relation, BaseView view) { var n = new GridLevelNode { RelationName = relation, LevelTemplate = view }; Add(n); return n; } }

    // The grid sits in Panel1; Panel2 (a split view of the same grid) stays hidden.
    public class GridSplitContainer : Panel, ISupportInitialize
    {
        GridControl grid;
        public GridSplitContainer() { Controls.Add(Panel1); }
        public SplitGroupPanel Panel1 { get; } = new SplitGroupPanel { Dock = DockStyle.Fill };
        public SplitGroupPanel Panel2 { get; } = new SplitGroupPanel();
        public GridControl Grid { get => grid; set { grid = value; if (value != null) { value.Dock = DockStyle.Fill; Panel1.Controls.Add(value); } } }
        public void Initialize() { }
        public void BeginInit() { } public void EndInit() { }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
    }
    public class SplitGroupPanel : Panel, ISupportInitialize
    {
        public void BeginInit() { } public void EndInit() { }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
    }

    public enum SummaryMode { AllRows, Selection, Mixed }

    public class GridSummaryItem
    {
        public GridSummaryItem() { }
        public GridSummaryItem(SummaryItemType type, string field, string format) { SummaryType = type; FieldName = field; DisplayFormat = format; }
        SummaryItemType type = SummaryItemType.None;
        public SummaryItemType SummaryType { get => type; set { type = value; Owner?.View?.UpdateSummary(); } }
        public string FieldName { get => field; set { field = value ?? ""; Owner?.View?.UpdateSummary(); } }
        public string DisplayFormat { get; set; } = "";
        public object Tag { get; set; }
        public SummaryMode Mode { get; set; }
        object summaryValue;
        internal DevExpress.XtraGrid.Columns.GridColumn Owner;
        public object SummaryValue { get { Owner?.View?.EnsureSummaries(); return summaryValue; } internal set => summaryValue = value; }
        public string ShowInGroupColumnFooterName { get; set; }
        public virtual string GetDisplayText(object value, bool _ = false)
        {
            if (SummaryType == SummaryItemType.None || SummaryType == SummaryItemType.Custom && value == null) return "";
            var f = string.IsNullOrEmpty(DisplayFormat) ? "{0}" : DisplayFormat.Contains("{") ? DisplayFormat : "{0:" + DisplayFormat + "}";
            try { return string.Format(f, value); } catch (FormatException) { return Convert.ToString(value); }
        }
        internal object Calculate(ColumnView view, IList<int> rows, bool total)
        {
            if (SummaryType == SummaryItemType.Custom)
            {
                var e = new CustomSummaryEventArgs { Item = this, IsTotalSummary = total, SummaryProcess = CustomSummaryProcess.Start };
                view.OnCustomSummary(e);
                e.SummaryProcess = CustomSummaryProcess.Calculate;
                foreach (var r in rows) { e.RowHandle = r; e.FieldValue = string.IsNullOrEmpty(FieldName) ? null : view.GetRowCellValue(r, FieldName); view.OnCustomSummary(e); }
                e.SummaryProcess = CustomSummaryProcess.Finalize; view.OnCustomSummary(e);
                return e.TotalValue;
            }
            if (SummaryType == SummaryItemType.Count) return string.IsNullOrEmpty(FieldName) ? rows.Count : rows.Count(r => !IsNull(view.GetRowCellValue(r, FieldName)));
            if (SummaryType == SummaryItemType.None || string.IsNullOrEmpty(FieldName)) return null;
            var vals = rows.Select(r => view.GetRowCellValue(r, FieldName)).Where(v => !IsNull(v)).ToList();
            if (SummaryType == SummaryItemType.Min || SummaryType == SummaryItemType.Max)
            {
                if (vals.Count == 0) return null;
                var s = vals.OrderBy(v => v, Comparer<object>.Create((a, b) => Comparer.Default.Compare(a, b))).ToList();
                return SummaryType == SummaryItemType.Min ? s[0] : s[s.Count - 1];
            }
            decimal sum = 0; int n = 0;
            foreach (var v in vals) { try { sum += Convert.ToDecimal(v); n++; } catch (Exception) { } }
            return SummaryType == SummaryItemType.Sum ? sum : n == 0 ? (object)null : sum / n;
        }
        static bool IsNull(object v) => v == null || v is DBNull;
    }

    public class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem() { }
        public GridColumnSummaryItem(SummaryItemType type) { SummaryType = type; }
        public GridColumnSummaryItem(SummaryItemType type, string field, string format) : base(type, field, format) { }
        public GridColumnSummaryItem(SummaryItemType type, string field, string format, object tag) : base(type, field, format) { Tag = tag; }
        public GridColumn Column => Owner;
        public string SummaryText => GetDisplayText(SummaryValue);
    }

    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(SummaryItemType type, string field, GridColumn showInColumn, string format) : base(type, field, format) { ShowInGroupColumnFooter = showInColumn; }
        public GridColumn ShowInGroupColumnFooter { get; set; }
    }

    public class GridSummaryItemCollection : List<GridSummaryItem>
    {
        public void AddRange(GridSummaryItem[] items) => base.AddRange(items);
        public GridSummaryItem Add(SummaryItemType type, string field) { var i = new GridSummaryItem(type, field, ""); Add(i); return i; }
    }
    public class GridGroupSummaryItemCollection : GridSummaryItemCollection
    {
        public GridGroupSummaryItem Add(SummaryItemType type, string field, GridColumn col, string format) { var i = new GridGroupSummaryItem(type, field, col, format); Add(i); return i; }
    }
}
