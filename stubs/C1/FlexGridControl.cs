// Stand-in for ComponentOne C1.Win.C1FlexGrid.C1FlexGridBase / C1FlexGrid: data, drawing, selection, editing, sort, subtotals, files.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    public class C1FlexGridBase : Control, ISupportInitialize
    {
        readonly RowCollection rows; readonly ColumnCollection cols;
        internal DataView view; object dataSource; string dataMember;
        int row = -1, col = -1, rowSel = -1, colSel = -1;
        readonly VScrollBar vsb = new VScrollBar { Visible = false };
        readonly HScrollBar hsb = new HScrollBar { Visible = false };
        Control editor; bool ownEditor; int editRow = -1, editCol = -1; bool redraw = true, dirty = true, binding;
        readonly List<int> vRows = new List<int>(), vCols = new List<int>();
        readonly List<int[]> lRows = new List<int[]>(), lCols = new List<int[]>();
        string search = ""; DateTime searchTime;

        public C1FlexGridBase()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.Selectable | ControlStyles.ResizeRedraw, true);
            rows = new RowCollection(this); cols = new ColumnCollection(this);
            Tree = new GridTree { grid = this };
            Styles.Fixed.BackColor = SystemColors.Control;
            Styles.Highlight.BackColor = SystemColors.Highlight; Styles.Highlight.ForeColor = SystemColors.HighlightText;
            Styles.Subtotal0.BackColor = Color.FromArgb(200, 200, 200);
            foreach (var n in new[] { Styles.Subtotal1, Styles.Subtotal2, Styles.Subtotal3, Styles.Subtotal4, Styles.Subtotal5, Styles.GrandTotal }) n.BackColor = Color.FromArgb(225, 225, 225);
            vsb.Scroll += (s, e) => { FinishEditing(); Invalidate(); }; hsb.Scroll += (s, e) => { FinishEditing(); Invalidate(); };
            Controls.Add(vsb); Controls.Add(hsb);
            BackColor = SystemColors.Window;
            rows.Count = 50; cols.Count = 10;
            Size = new Size(240, 150);
        }

        // ---- structure
        public RowCollection Rows => rows;
        public ColumnCollection Cols => cols;
        public GridTree Tree { get; }
        public CellStyleCollection Styles { get; } = new CellStyleCollection();
        internal void Changed() { dirty = true; if (redraw) Invalidate(); }
        internal void StructureChanged(RowCol rc, bool added)
        {
            if (!added && rc is Row && row >= rows.Count) { row = rows.Count - 1; rowSel = row; }
            if (!added && rc is Column && col >= cols.Count) { col = cols.Count - 1; colSel = col; }
            if (added) CursorToData();
        }
        // Rows that arrive in an empty grid (the cursor on no row, or on the fixed row it was left on) put the cursor on the first data cell, as the grid does.
        internal void CursorToData()
        {
            if (rows != null && cols != null && row < rows.Fixed && rows.Count > rows.Fixed && cols.Count > cols.Fixed) { row = rowSel = rows.Fixed; col = colSel = cols.Fixed; }
        }
        internal int RowTop(int r) { Arrange(); var l = lRows.FirstOrDefault(a => a[0] == r); return l == null ? -1 : l[1]; }
        internal int ColLeft(int c) { Arrange(); var l = lCols.FirstOrDefault(a => a[0] == c); return l == null ? -1 : l[1]; }

        // ---- data
        public object DataSource
        {
            get => dataSource;
            set
            {
                if (view != null) view.ListChanged -= View_ListChanged;
                if (dataSource is BindingSource ob) { ob.ListChanged -= Source_ListChanged; ob.PositionChanged -= Source_PositionChanged; }
                dataSource = value; view = null;
                if (value is BindingSource bs) { bs.ListChanged += Source_ListChanged; bs.PositionChanged += Source_PositionChanged; }
                Hook();
                Rebind(true);
            }
        }
        void Hook()
        {
            var value = dataSource;
            view = value as DataView ?? (value as DataTable)?.DefaultView ?? (value as BindingSource)?.List as DataView;
            if (view == null && value is DataSet ds && ds.Tables.Count > 0) view = (string.IsNullOrEmpty(dataMember) ? ds.Tables[0] : ds.Tables[dataMember]).DefaultView;
            if (view != null && !(value is BindingSource)) view.ListChanged += View_ListChanged;
        }
        void Source_ListChanged(object sender, ListChangedEventArgs e)
        {
            var old = view; Hook();
            if (old != view) { if (!binding) Rebind(true); } else View_ListChanged(sender, e);
        }
        // A grid bound to a BindingSource shows its current row where a navigator on the same source moves it.
        void Source_PositionChanged(object sender, EventArgs e)
        {
            int p = ((BindingSource)sender).Position;
            if (p >= 0 && rows.Fixed + p < rows.Count && Row != rows.Fixed + p) Row = rows.Fixed + p;
        }
        public string DataMember { get => dataMember; set { dataMember = value; if (dataSource is DataSet) DataSource = dataSource; } }
        public bool AutoGenerateColumns { get; set; } = true;
        void View_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (binding) return;
            if (e.ListChangedType == ListChangedType.ItemChanged) { Invalidate(); return; }
            Rebind(e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted);
        }
        void Rebind(bool columns)
        {
            FinishEditing(true);
            if (view == null) { if (columns) { rows.Count = rows.Fixed; } Changed(); return; }
            if (columns && AutoGenerateColumns)
            {
                var list = cols.list.Take(cols.Fixed).ToList();
                foreach (DataColumn dc in view.Table.Columns) list.Add(new Column { name = dc.ColumnName, DataType = dc.DataType, caption = dc.Caption });
                cols.Reset(list);
            }
            var newRows = rows.list.Take(rows.Fixed).ToList();
            foreach (DataRowView drv in view) newRows.Add(new Row { drv = drv });
            rows.Reset(newRows);
            if (columns && rows.Fixed > 0) foreach (var c in cols) if (c.index >= cols.Fixed && c.caption != null) rows[0].data[c] = c.caption;
            if (row >= rows.Count || row < rows.Fixed) { row = rowSel = rows.Count > rows.Fixed ? rows.Fixed : -1; }
            if (col < cols.Fixed || col >= cols.Count) col = colSel = cols.Count > cols.Fixed ? cols.Fixed : -1;
            if (AutoResize && columns) AutoSizeCols();
            Changed();
        }
        int BoundIndex(Row r, Column c) => r.drv == null || c.name == null ? -1 : r.drv.Row.Table.Columns.IndexOf(c.name);
        public object this[int r, int c] { get => GetData(r, c); set => SetData(r, c, value); }
        public object this[int r, string c] { get => GetData(r, ColIndexOf(c)); set => SetData(r, ColIndexOf(c), value); }
        internal int ColIndexOf(string name) { int i = cols.IndexOf(name); if (i < 0) throw new ArgumentException("Column not found: " + name); return i; }
        public object get_Data(int r, int c) => GetData(r, c);
        public object GetData(int r, int c)
        {
            var R = rows[r]; var C = cols[c];
            int b = BoundIndex(R, C);
            if (b >= 0) { var dr = R.drv.Row; return dr.RowState == DataRowState.Deleted || dr.RowState == DataRowState.Detached ? null : dr[b]; }
            return R.data.TryGetValue(C, out var v) ? v : null;
        }
        public object GetData(int r, string c) => GetData(r, ColIndexOf(c));
        public bool SetData(int r, int c, object value) => SetData(r, c, value, true);
        public bool SetData(int r, string c, object value) => SetData(r, ColIndexOf(c), value, true);
        public bool SetData(int r, int c, object value, bool coerce)
        {
            var R = rows[r]; var C = cols[c];
            int b = BoundIndex(R, C);
            if (b >= 0)
            {
                var dc = R.drv.Row.Table.Columns[b];
                object v;
                try { v = Coerce(value, dc.DataType); } catch (Exception) { if (coerce) return false; throw; }
                binding = true;
                try { R.drv.Row[b] = v ?? DBNull.Value; } finally { binding = false; }
            }
            else
            {
                var t = r >= rows.Fixed ? C.DataType : null;
                if (coerce && t != null) { try { value = Coerce(value, t); } catch (Exception) { return false; } }
                if (value == null) R.data.Remove(C); else R.data[C] = value;
            }
            if (redraw) Invalidate();
            CellChanged?.Invoke(this, new RowColEventArgs(r, c));
            return true;
        }
        internal static object Coerce(object v, Type t)
        {
            if (v == null || v is DBNull) return null;
            if (t == null || t == typeof(object) || t.IsInstanceOfType(v)) return v;
            if (v is string s)
            {
                if (s.Trim() == "") return t == typeof(string) ? s : null;
                if (t == typeof(bool)) { if (bool.TryParse(s, out var bv)) return bv; if (double.TryParse(s, out var dv)) return dv != 0; }
                if (t != typeof(string) && t != typeof(DateTime)) s = s.Replace(",", "");
                v = s;
            }
            if (v is CheckEnum ce && t == typeof(bool)) return ce == CheckEnum.Checked || ce == CheckEnum.TSChecked;
            var u = Nullable.GetUnderlyingType(t) ?? t;
            if (u.IsEnum) return Enum.Parse(u, v.ToString());
            return Convert.ChangeType(v, u, CultureInfo.CurrentCulture);
        }
        public string GetDataDisplay(int r, int c)
        {
            var v = GetData(r, c);
            if (v == null || v is DBNull) return "";
            var C = cols[c]; var st = GetCellStyle(r, c);
            var map = st?.DataMap ?? C.DataMap;
            if (map != null && r >= rows.Fixed) { if (map.Contains(v)) return Convert.ToString(map[v]); }
            var fmt = r < rows.Fixed ? null : st?.Format ?? rows[r].style?.Format ?? C.style?.Format;
            if (!string.IsNullOrEmpty(fmt) && v is IFormattable f) { try { return f.ToString(fmt, CultureInfo.CurrentCulture); } catch (FormatException) { } }
            return Convert.ToString(v, CultureInfo.CurrentCulture);
        }
        public CellStyle GetCellStyle(int r, int c) => rows[r].styles != null && rows[r].styles.TryGetValue(cols[c], out var s) ? s : null;
        public void SetCellStyle(int r, int c, CellStyle s) { var R = rows[r]; if (R.styles == null) R.styles = new Dictionary<Column, CellStyle>(); if (s == null) R.styles.Remove(cols[c]); else R.styles[cols[c]] = s; if (redraw) Invalidate(); }
        public void SetCellStyle(int r, int c, string name) => SetCellStyle(r, c, Styles[name]);
        public CellStyle GetCellStyleDisplay(int r, int c) => ResolveStyle(r, c);
        public CheckEnum GetCellCheck(int r, int c)
        {
            var R = rows[r];
            if (R.checks != null && R.checks.TryGetValue(cols[c], out var k)) return k;
            if (cols[c].DataType == typeof(bool) && r >= rows.Fixed) { var v = GetData(r, c); return v is bool b && b ? CheckEnum.Checked : CheckEnum.Unchecked; }
            return CheckEnum.None;
        }
        public void SetCellCheck(int r, int c, CheckEnum v)
        {
            if (cols[c].DataType == typeof(bool) && r >= rows.Fixed) { SetData(r, c, v == CheckEnum.Checked || v == CheckEnum.TSChecked); return; }
            var R = rows[r]; if (R.checks == null) R.checks = new Dictionary<Column, CheckEnum>(); R.checks[cols[c]] = v; if (redraw) Invalidate();
        }
        public object GetUserData(int r, int c) => rows[r].userData != null && rows[r].userData.TryGetValue(cols[c], out var v) ? v : null;
        public void SetUserData(int r, int c, object v) { var R = rows[r]; if (R.userData == null) R.userData = new Dictionary<Column, object>(); R.userData[cols[c]] = v; }
        public Image GetCellImage(int r, int c) => rows[r].images != null && rows[r].images.TryGetValue(cols[c], out var v) ? v : null;
        public void SetCellImage(int r, int c, Image v) { var R = rows[r]; if (R.images == null) R.images = new Dictionary<Column, Image>(); R.images[cols[c]] = v; if (redraw) Invalidate(); }
        internal void ClearCell(int r, int c, ClearFlags f)
        {
            var R = rows[r]; var C = cols[c];
            if ((f & ClearFlags.Content) != 0) { if (BoundIndex(R, C) >= 0) SetData(r, c, null); else R.data.Remove(C); R.checks?.Remove(C); R.images?.Remove(C); }
            if ((f & ClearFlags.Style) != 0) R.styles?.Remove(C);
            if ((f & ClearFlags.UserData) != 0) R.userData?.Remove(C);
        }
        public void Clear() => Clear(ClearFlags.All);
        public void Clear(ClearFlags f) { for (int r = 0; r < rows.Count; r++) for (int c = 0; c < cols.Count; c++) ClearCell(r, c, f); Invalidate(); }
        public void Clear(ClearFlags f, CellRange rg) => rg.Clear(f);
        public void Clear(ClearFlags f, int r1, int c1, int r2, int c2) => GetCellRange(r1, c1, r2, c2).Clear(f);
        public CellRange GetCellRange(int r, int c) => new CellRange(this, r, c, r, c);
        public CellRange GetCellRange(int r1, int c1, int r2, int c2) => new CellRange(this, r1, c1, r2, c2);
        /// <summary>
        /// Always the single cell here, even where the painting merges it with its neighbours; C1's
        /// grid returns the whole merged range.
        /// </summary>
        public CellRange GetMergedRange(int r, int c) => GetCellRange(r, c);

        // ---- cursor and selection
        public int Row { get => row < rows.Count ? row : -1; set => Select(value, col < 0 ? cols.Fixed : col); } // a row cut off by Rows = n is no row
        public int Col { get => col; set => Select(row < 0 ? rows.Fixed : row, value); }
        public int RowSel { get => rowSel; set => Select(row, col, value, colSel, false); }
        public int ColSel { get => colSel; set => Select(row, col, rowSel, value, false); }
        public CellRange Selection => new CellRange(this, row, col, rowSel, colSel);
        public CellRange CursorCell => new CellRange(this, row, col, row, col);
        public SelectionModeEnum SelectionMode { get; set; }
        public void Select(int r, int c) => Select(r, c, r, c, true);
        public void Select(int r, int c, bool show) => Select(r, c, r, c, show);
        public void Select(CellRange rg) => Select(rg.r1, rg.c1, rg.r2, rg.c2, true);
        public void Select(CellRange rg, bool show) => Select(rg.r1, rg.c1, rg.r2, rg.c2, show);
        public void Select(int r1, int c1, int r2, int c2) => Select(r1, c1, r2, c2, true);
        public void Select(int r1, int c1, int r2, int c2, bool show)
        {
            r1 = Math.Min(r1, rows.Count - 1); r2 = Math.Min(r2, rows.Count - 1); c1 = Math.Min(c1, cols.Count - 1); c2 = Math.Min(c2, cols.Count - 1);
            if (r1 == row && c1 == col && r2 == rowSel && c2 == colSel) return;
            var old = Selection; var nw = new CellRange(this, r1, c1, r2, c2);
            bool cursor = r1 != row || c1 != col;
            if (cursor)
            {
                FinishEditing();
                var ea = new RangeEventArgs(old, nw); BeforeRowColChange?.Invoke(this, ea); if (ea.Cancel) return;
                var es = new RangeEventArgs(old, nw); BeforeSelChange?.Invoke(this, es); if (es.Cancel) return;
                LeaveCell?.Invoke(this, EventArgs.Empty);
            }
            row = r1; col = c1; rowSel = r2; colSel = c2;
            if (cursor && dataSource is BindingSource bs && row >= rows.Fixed && rows[row].drv is DataRowView drv && bs.IndexOf(drv) is int at && at >= 0) bs.Position = at;
            if (show && row >= 0 && col >= 0) ShowCell(row, col);
            Invalidate();
            if (cursor) { RowColChange?.Invoke(this, EventArgs.Empty); EnterCell?.Invoke(this, EventArgs.Empty); AfterRowColChange?.Invoke(this, new RangeEventArgs(old, nw)); }
            SelChange?.Invoke(this, EventArgs.Empty);
            AfterSelChange?.Invoke(this, new RangeEventArgs(old, nw));
        }
        internal bool IsCellSelected(int r, int c)
        {
            if (r < rows.Fixed || c < cols.Fixed) return false;
            var m = SelectionMode;
            if (m == SelectionModeEnum.ListBox && rows[r].Selected) return true;
            var s = Selection; if (row < 0) return false;
            if (m == SelectionModeEnum.Row || m == SelectionModeEnum.RowRange || m == SelectionModeEnum.ListBox) return s.ContainsRow(r);
            if (m == SelectionModeEnum.Column || m == SelectionModeEnum.ColumnRange) return s.ContainsCol(c);
            return s.Contains(r, c) && !(r == row && c == col);
        }
        public void ShowCell(int r, int c)
        {
            Arrange();
            if (r >= rows.Fixed) { int k = vRows.IndexOf(r); if (k >= 0) { if (k < vsb.Value) vsb.Value = k; else { while (k > vsb.Value && !FitsRows(vsb.Value, k)) vsb.Value++; } } }
            if (c >= cols.Fixed) { int k = vCols.IndexOf(c); if (k >= 0) { if (k < hsb.Value) hsb.Value = k; else { while (k > hsb.Value && !FitsCols(hsb.Value, k)) hsb.Value++; } } }
            Invalidate();
        }
        bool FitsRows(int from, int to) { int h = DataH - FixedH; for (int k = from; k <= to; k++) h -= rows[vRows[k]].HeightDisplay; return h >= 0; }
        bool FitsCols(int from, int to) { int w = DataW - FixedW; for (int k = from; k <= to; k++) w -= cols[vCols[k]].WidthDisplay; return w >= 0; }
        public int TopRow { get { Arrange(); return vRows.Count > 0 ? vRows[Math.Min(vsb.Value, vRows.Count - 1)] : -1; } set { Arrange(); int k = vRows.IndexOf(value); if (k >= 0) { vsb.Value = Math.Min(k, Math.Max(0, vsb.Maximum - vsb.LargeChange + 1)); Invalidate(); } } }
        public int BottomRow { get { Arrange(); return lRows.Count > 0 ? lRows[lRows.Count - 1][0] : -1; } }
        public int LeftCol { get { Arrange(); return vCols.Count > 0 ? vCols[Math.Min(hsb.Value, vCols.Count - 1)] : -1; } set { Arrange(); int k = vCols.IndexOf(value); if (k >= 0) { hsb.Value = Math.Min(k, Math.Max(0, hsb.Maximum - hsb.LargeChange + 1)); Invalidate(); } } }
        public int RightCol { get { Arrange(); return lCols.Count > 0 ? lCols[lCols.Count - 1][0] : -1; } }
        public int MouseRow { get; private set; } = -1;
        public int MouseCol { get; private set; } = -1;

        // ---- options (behaviour)
        public bool AllowEditing { get; set; } = true;
        public AllowSortingEnum AllowSorting { get; set; } = AllowSortingEnum.SingleColumn;
        /// <summary>
        /// AllowFiltering, AllowDragging and AllowFreezing are stored only here: no filter buttons
        /// appear, and the user cannot drag or freeze columns as in C1's grid.
        /// </summary>
        public bool AllowFiltering { get; set; }
        public bool AllowDelete { get; set; }
        /// <summary>
        /// No new-row template is drawn here; a row is added only when Down is pressed on the last
        /// row or in an empty grid, whereas C1's grid shows a blank row at the bottom to type into.
        /// </summary>
        public bool AllowAddNew { get; set; }
        public AllowMergingEnum AllowMerging { get; set; }
        /// <summary>
        /// Only column widths can be dragged here; a setting that allows rows gives no row sizing,
        /// unlike C1's grid.
        /// </summary>
        public AllowResizingEnum AllowResizing { get; set; } = AllowResizingEnum.Columns;
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowFreezingEnum AllowFreezing { get; set; }
        public bool ExtendLastCol { get; set; }
        public AutoSearchEnum AutoSearch { get; set; }
        public int AutoSearchDelay { get; set; } = 1;
        public bool AutoResize { get; set; } = true;
        public bool AutoClipboard { get; set; }
        public ClipboardCopyModeEnum ClipboardCopyMode { get; set; }
        public KeyActionEnum KeyActionEnter { get; set; } = KeyActionEnum.MoveDown;
        public KeyActionEnum KeyActionTab { get; set; } = KeyActionEnum.None;
        public bool ShowCursor { get; set; }
        public bool ShowErrors { get; set; }
        public bool ShowCellLabels { get; set; }
        /// <summary>
        /// ShowCursor, ShowCellLabels and ShowButtons are stored only; nothing is drawn or shown
        /// from them, whereas C1's grid uses them to draw its cursor, labels and cell buttons.
        /// </summary>
        public bool ShowButtons { get; set; }
        public ShowSortPositionEnum ShowSortPosition { get; set; }
        public SubtotalPositionEnum SubtotalPosition { get; set; } = SubtotalPositionEnum.AboveData; // C1's default (designers write BelowData where a grid differs)
        public IComparer CustomComparer { get; set; }
        /// <summary>
        /// Every value but None draws the same light dotted rectangle here, whereas C1's grid draws
        /// each focus style differently.
        /// </summary>
        public FocusRectEnum FocusRect { get; set; } = FocusRectEnum.Light;
        /// <summary>
        /// Stored only: selected cells are painted highlighted whatever this holds, so Never does
        /// not hide the selection here.
        /// </summary>
        public HighLightEnum HighLight { get; set; } = HighLightEnum.Always;
        public DrawModeEnum DrawMode { get; set; }
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Both;
        public ScrollFlags ScrollOptions { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public DropModeEnum DropMode { get; set; }
        public DragModeEnum DragMode { get; set; }
        public C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum BorderStyle { get; set; }
        public bool UseCompatibleTextRendering { get; set; }
        public bool IgnoreDiacritics { get; set; }
        /// <summary>
        /// Kept as given and never parsed here, so styles written in it do not reach Styles, unlike
        /// C1's grid.
        /// </summary>
        public string StyleInfo { get; set; }
        public string ClipSeparators { get; set; } = "\t\n";
        public int EditMaxLength { get; set; }
        // Unset, the alternate style takes the normal style's colour, as the grid's styles inherit.
        public Color BackColorAlternate { get => !Styles.Alternate.BackColor.IsEmpty ? Styles.Alternate.BackColor : !Styles.Normal.BackColor.IsEmpty ? Styles.Normal.BackColor : BackColor; set => Styles.Alternate.BackColor = value; }
        public Color GridColor { get; set; } = Color.FromArgb(210, 210, 210);
        public Color GridColorFixed { get; set; } = Color.Gray;
        public bool Redraw { get => redraw; set { redraw = value; if (value) { dirty = true; Invalidate(); } } }
        public void BeginUpdate() => Redraw = false;
        public void EndUpdate() => Redraw = true;
        public void BeginInit() { }
        public void EndInit() { }

        // "Cols,Fixed,...,Columns:0{Width:40;Caption:"x";}\t1{...}" or "Cols:N;Fixed:N;"
        string columnInfo;
        /// <summary>
        /// The getter returns the text last assigned, not a description of the current columns
        /// built by the grid as C1's grid does; keys missing from the switch below are ignored.
        /// </summary>
        public string ColumnInfo
        {
            get => columnInfo;
            set
            {
                columnInfo = value; if (string.IsNullOrEmpty(value)) return;
                var m = Regex.Match(value, @"^\s*(\d+)\s*,\s*(\d+)");
                if (m.Success) { cols.Count = int.Parse(m.Groups[1].Value); cols.Fixed = int.Parse(m.Groups[2].Value); }
                m = Regex.Match(value, @"Cols:\s*(\d+)"); if (m.Success) cols.Count = int.Parse(m.Groups[1].Value);
                m = Regex.Match(value, @"Fixed(?:Cols)?:\s*(\d+)"); if (m.Success) cols.Fixed = int.Parse(m.Groups[1].Value);
                foreach (Match cm in Regex.Matches(value, @"(\d+)\{([^}]*)\}"))
                {
                    int i = int.Parse(cm.Groups[1].Value); if (i >= cols.Count) cols.Count = i + 1;
                    var c = cols[i];
                    foreach (Match p in Regex.Matches(cm.Groups[2].Value, @"(\w+):(""[^""]*""|[^;]*);"))
                    {
                        var k = p.Groups[1].Value; var v = p.Groups[2].Value.Trim('"');
                        switch (k)
                        {
                            case "Width": c.Width = int.Parse(v); break;
                            case "Name": c.Name = v; break;
                            case "Caption": c.Caption = v; break;
                            case "Visible": c.Visible = bool.Parse(v); break;
                            case "AllowEditing": c.AllowEditing = bool.Parse(v); break;
                            case "AllowSorting": c.AllowSorting = bool.Parse(v); break;
                            case "DataType": c.DataType = Type.GetType(v); break;
                            case "Format": c.Format = v; break;
                            case "ComboList": c.ComboList = v; break;
                            case "TextAlign": if (Enum.TryParse(v, out TextAlignEnum ta)) c.TextAlign = ta; break;
                        }
                    }
                }
            }
        }

        // ---- events
        public event RangeEventHandler BeforeRowColChange, AfterRowColChange, BeforeSelChange, AfterSelChange, BeforeScroll, AfterScroll;
        public event EventHandler RowColChange, SelChange, EnterCell, LeaveCell, ChangeEdit, AfterFilter, AfterDataRefresh;
        public event RowColEventHandler BeforeEdit, StartEdit, AfterEdit, SetupEditor, LeaveEdit, CellChanged, ComboCloseUp, ComboDropDown, CellButtonClick,
            BeforeCollapse, AfterCollapse, BeforeDeleteRow, AfterDeleteRow, BeforeAddRow, AfterAddRow, RowValidating, RowValidated, BeforeMouseDown;
        public event ValidateEditEventHandler ValidateEdit;
        public event KeyPressEditEventHandler KeyPressEdit;
        public event KeyEditEventHandler KeyDownEdit, KeyUpEdit;
        public event GetErrorInfoEventHandler GetCellErrorInfo, GetRowErrorInfo;
        public event SortColEventHandler BeforeSort, AfterSort;
        public event SubtotalEventHandler BeforeSubtotal, AfterSubtotal;
        public event OwnerDrawCellEventHandler OwnerDrawCell;
        protected void RaiseBeforeEdit(RowColEventArgs e) => BeforeEdit?.Invoke(this, e);
        protected void RaiseAfterEdit(RowColEventArgs e) => AfterEdit?.Invoke(this, e);

        // ---- layout and painting
        int DataW => ClientSize.Width - (vsb.Visible ? vsb.Width : 0);
        int DataH => ClientSize.Height - (hsb.Visible ? hsb.Height : 0);
        int FixedH { get { int h = 0; for (int r = 0; r < rows.Fixed && r < rows.Count; r++) if (rows[r].IsVisible) h += rows[r].HeightDisplay; return h; } }
        int FixedW { get { int w = 0; for (int c = 0; c < cols.Fixed && c < cols.Count; c++) if (cols[c].visible) w += cols[c].WidthDisplay; return w; } }
        bool Rtl => RightToLeft == RightToLeft.Yes;
        void Arrange()
        {
            if (dirty)
            {
                vRows.Clear(); vCols.Clear();
                for (int r = rows.Fixed; r < rows.Count; r++) if (rows[r].IsVisible) vRows.Add(r);
                for (int c = cols.Fixed; c < cols.Count; c++) if (cols[c].visible) vCols.Add(c);
                dirty = false;
            }
            for (int pass = 0; pass < 2; pass++)
            {
                int lastTop = vRows.Count, h = DataH - FixedH;
                while (lastTop > 0 && h - rows[vRows[lastTop - 1]].HeightDisplay >= 0) { lastTop--; h -= rows[vRows[lastTop]].HeightDisplay; }
                int lastLeft = vCols.Count, w = DataW - FixedW;
                while (lastLeft > 0 && w - cols[vCols[lastLeft - 1]].WidthDisplay >= 0) { lastLeft--; w -= cols[vCols[lastLeft]].WidthDisplay; }
                SetBar(vsb, lastTop, vRows.Count - lastTop, ScrollBars == ScrollBars.Vertical || ScrollBars == ScrollBars.Both);
                SetBar(hsb, lastLeft, vCols.Count - lastLeft, ScrollBars == ScrollBars.Horizontal || ScrollBars == ScrollBars.Both);
            }
            vsb.Bounds = new Rectangle(Rtl ? 0 : ClientSize.Width - vsb.Width, 0, vsb.Width, DataH);
            hsb.Bounds = new Rectangle(Rtl && vsb.Visible ? vsb.Width : 0, DataH, DataW, hsb.Height);
            lRows.Clear(); lCols.Clear();
            int y = 0;
            for (int r = 0; r < rows.Fixed && r < rows.Count; r++) if (rows[r].IsVisible) { lRows.Add(new[] { r, y, rows[r].HeightDisplay }); y += rows[r].HeightDisplay; }
            for (int k = vsb.Value; k < vRows.Count && y < DataH; k++) { var hh = rows[vRows[k]].HeightDisplay; lRows.Add(new[] { vRows[k], y, hh }); y += hh; }
            int x = 0;
            for (int c = 0; c < cols.Fixed && c < cols.Count; c++) if (cols[c].visible) { lCols.Add(new[] { c, x, cols[c].WidthDisplay }); x += cols[c].WidthDisplay; }
            for (int k = hsb.Value; k < vCols.Count && x < DataW; k++) { var ww = cols[vCols[k]].WidthDisplay; lCols.Add(new[] { vCols[k], x, ww }); x += ww; }
            if (ExtendLastCol && lCols.Count > 0 && x < DataW && (vCols.Count == 0 || lCols[lCols.Count - 1][0] == vCols[vCols.Count - 1])) lCols[lCols.Count - 1][2] += DataW - x;
        }
        static void SetBar(ScrollBar b, int max, int page, bool allowed)
        {
            bool show = allowed && max > 0;
            if (b.Visible != show) b.Visible = show;
            b.Minimum = 0; b.LargeChange = Math.Max(1, page); b.Maximum = max + b.LargeChange - 1;
            if (b.Value > max) b.Value = max;
        }
        Rectangle Mirror(int x, int y, int w, int h) => Rtl ? new Rectangle((vsb.Visible ? vsb.Width : 0) + DataW - x - w, y, w, h) : new Rectangle(x, y, w, h);
        public Rectangle GetCellRect(int r, int c)
        {
            Arrange();
            var lr = lRows.FirstOrDefault(a => a[0] == r); var lc = lCols.FirstOrDefault(a => a[0] == c);
            return lr == null || lc == null ? Rectangle.Empty : Mirror(lc[1], lr[1], lc[2], lr[2]);
        }
        public HitTestInfo HitTest(int x, int y) { var p = new Point(x, y); Arrange(); foreach (var lr in lRows) foreach (var lc in lCols) if (Mirror(lc[1], lr[1], lc[2], lr[2]).Contains(p)) return new HitTestInfo(lr[0], lc[0]); return new HitTestInfo(-1, -1); }
        public HitTestInfo HitTest(Point p) => HitTest(p.X, p.Y);
        public HitTestInfo HitTest() { var p = PointToClient(Cursor.Position); return HitTest(p.X, p.Y); }

        internal CellStyle ResolveStyle(int r, int c)
        {
            var s = new CellStyle("");
            var R = rows[r]; var C = cols[c];
            s.MergeFrom(GetCellStyle(r, c));
            if (r < rows.Fixed || c < cols.Fixed) { s.MergeFrom(c < cols.Fixed ? null : C.StyleFixed); s.MergeFrom(Styles.Fixed); }
            else
            {
                s.MergeFrom(R.style);
                if (R.isNode) s.MergeFrom(Styles["Subtotal" + Math.Min(5, Math.Max(0, R.level))]);
                s.MergeFrom(C.style);
                if ((r - rows.Fixed) % 2 == 1) s.MergeFrom(Styles.Alternate);
                s.MergeFrom(Styles.Normal);
            }
            if (s.BackColor.IsEmpty) s.BackColor = BackColor;
            if (s.ForeColor.IsEmpty) s.ForeColor = ForeColor;
            if (s.Font == null) s.Font = R.isNode && r >= rows.Fixed ? Bold : Font;
            return s;
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!redraw) return;
            Arrange();
            var g = e.Graphics;
            g.Clear(Styles.EmptyArea.BackColor.IsEmpty ? SystemColors.AppWorkspace : Styles.EmptyArea.BackColor);
            for (int i = 0; i < lRows.Count; i++)
                foreach (var lc in lCols)
                {
                    var lr = lRows[i];
                    int r = lr[0], c = lc[0]; var rc = Mirror(lc[1], lr[1], lc[2], lr[2]);
                    bool mergeUp = i > 0 && Merges(lRows[i - 1][0], r, c), mergeDown = i + 1 < lRows.Count && Merges(r, lRows[i + 1][0], c);
                    if (!e.ClipRectangle.IntersectsWith(rc)) continue;
                    var st = ResolveStyle(r, c);
                    if (IsCellSelected(r, c)) { st.BackColor = Styles.Highlight.BackColor; st.ForeColor = Styles.Highlight.ForeColor; }
                    var text = GetDataDisplay(r, c);
                    if (DrawMode == DrawModeEnum.OwnerDraw && OwnerDrawCell != null)
                    {
                        var oe = new OwnerDrawCellEventArgs { Grid = this, Row = r, Col = c, Graphics = g, Bounds = rc, Style = st, Text = text, Image = GetCellImage(r, c) };
                        OwnerDrawCell(this, oe);
                        if (oe.Handled) continue;
                        st = oe.Style ?? st; text = oe.Text;
                    }
                    PaintCell(g, r, c, rc, st, mergeUp ? "" : text, mergeDown ? DrawCellFlags.Background | DrawCellFlags.Content : DrawCellFlags.All);
                    if (mergeDown) using (var p = new Pen(GridColor)) g.DrawLine(p, Rtl ? rc.Left : rc.Right - 1, rc.Top, Rtl ? rc.Left : rc.Right - 1, rc.Bottom - 1);
                }
            if (ShowErrors && (GetRowErrorInfo != null || GetCellErrorInfo != null))
                foreach (var lr in lRows)
                {
                    if (lr[0] < rows.Fixed || lCols.Count == 0) continue;
                    var re = new GetErrorInfoEventArgs(lr[0], -1); GetRowErrorInfo?.Invoke(this, re);
                    var text = re.ErrorText;
                    if (string.IsNullOrEmpty(text) && GetCellErrorInfo != null) foreach (var lc in lCols) { var ce = new GetErrorInfoEventArgs(lr[0], lc[0]); GetCellErrorInfo(this, ce); if (!string.IsNullOrEmpty(ce.ErrorText)) { text = ce.ErrorText; break; } }
                    if (string.IsNullOrEmpty(text)) continue;
                    var rc = Mirror(lCols[0][1], lr[1], lCols[0][2], lr[2]);
                    TextRenderer.DrawText(g, "!", Bold, rc, Color.Red, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                }
            if (Focused && row >= 0 && col >= 0 && FocusRect != FocusRectEnum.None && editor == null)
            {
                var rc = GetCellRect(row, col); if (!rc.IsEmpty) ControlPaint.DrawFocusRectangle(g, new Rectangle(rc.X + 1, rc.Y + 1, rc.Width - 3, rc.Height - 3));
            }
        }
        // vertical merging of equal neighbours in columns that allow it; "restrict" modes also need the column before to merge
        bool Merges(int r1, int r2, int c)
        {
            if (AllowMerging == AllowMergingEnum.None || AllowMerging == AllowMergingEnum.FixedOnly || AllowMerging == AllowMergingEnum.Nodes || r1 < rows.Fixed || c < 0) return false;
            if (!cols[c].AllowMerging || rows[r1].isNode || rows[r2].isNode) return false;
            var t = GetDataDisplay(r1, c); if (t == "" || t != GetDataDisplay(r2, c)) return false;
            if (AllowMerging == AllowMergingEnum.Free || AllowMerging == AllowMergingEnum.Spill || c <= cols.Fixed || !cols[c - 1].AllowMerging) return true;
            return Merges(r1, r2, c - 1);
        }
        Rectangle Glyph(Rectangle rc, Row R) { int ind = Math.Max(0, R.level) * Tree.Indent + 3; return new Rectangle(Rtl ? rc.Right - ind - 9 : rc.Left + ind, rc.Top + (rc.Height - 9) / 2, 8, 8); }
        internal void PaintCell(Graphics g, int r, int c, Rectangle rc, CellStyle st, string text, DrawCellFlags flags)
        {
            bool fix = r < rows.Fixed || c < cols.Fixed;
            if ((flags & DrawCellFlags.Background) != 0) using (var b = new SolidBrush(st.BackColor)) g.FillRectangle(b, rc);
            if ((flags & DrawCellFlags.Border) != 0) using (var p = new Pen(fix ? GridColorFixed : GridColor)) { g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1); g.DrawLine(p, Rtl ? rc.Left : rc.Right - 1, rc.Top, Rtl ? rc.Left : rc.Right - 1, rc.Bottom - 1); }
            if ((flags & DrawCellFlags.Content) == 0) return;
            var inner = Rectangle.Inflate(rc, -2, 0);
            var R = rows[r];
            if (R.isNode && c == Tree.Column && !fix)
            {
                var gl = Glyph(rc, R);
                g.DrawRectangle(Pens.Gray, gl); g.DrawLine(Pens.Black, gl.Left + 2, gl.Top + 4, gl.Right - 2, gl.Top + 4);
                if (R.collapsed) g.DrawLine(Pens.Black, gl.Left + 4, gl.Top + 2, gl.Left + 4, gl.Bottom - 2);
                int used = Math.Max(0, R.level) * Tree.Indent + 12;
                inner.Width = Math.Max(0, inner.Width - used); if (!Rtl) inner.X += used;
            }
            var ck = GetCellCheck(r, c);
            if (ck != CheckEnum.None)
            {
                var box = new Rectangle(inner.X + (inner.Width - 13) / 2, inner.Y + (inner.Height - 13) / 2, 13, 13);
                ControlPaint.DrawCheckBox(g, box, ck == CheckEnum.Checked || ck == CheckEnum.TSChecked ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
                return;
            }
            var img = GetCellImage(r, c);
            if (img != null) { g.DrawImage(img, Rtl ? inner.Right - img.Width : inner.X, inner.Y + (inner.Height - img.Height) / 2, img.Width, img.Height); if (Rtl) inner.Width -= img.Width; else { inner.X += img.Width; inner.Width -= img.Width; } }
            if (string.IsNullOrEmpty(text)) return;
            var f = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix;
            if (Rtl) f |= TextFormatFlags.RightToLeft;
            var a = st.alignSet ? st.TextAlign : fix ? TextAlignEnum.CenterCenter : TextAlignEnum.GeneralCenter;
            int h;
            switch (a)
            {
                case TextAlignEnum.CenterTop: case TextAlignEnum.CenterCenter: case TextAlignEnum.CenterBottom: h = 1; break;
                case TextAlignEnum.RightTop: case TextAlignEnum.RightCenter: case TextAlignEnum.RightBottom: h = 2; break;
                case TextAlignEnum.LeftTop: case TextAlignEnum.LeftCenter: case TextAlignEnum.LeftBottom: h = 0; break;
                default: var v = GetData(r, c); h = v is string || v is bool || v == null ? 0 : 2; break;
            }
            if (Rtl && h != 1) h = 2 - h;
            f |= h == 1 ? TextFormatFlags.HorizontalCenter : h == 2 ? TextFormatFlags.Right : TextFormatFlags.Left;
            TextRenderer.DrawText(g, text, st.Font, inner, st.ForeColor, f);
        }
        Font bold;
        Font Bold => bold != null && bold.FontFamily.Equals(Font.FontFamily) && bold.Size == Font.Size ? bold : (bold = new Font(Font, FontStyle.Bold));
        protected override void OnResize(EventArgs e) { base.OnResize(e); FinishEditing(); Invalidate(); }
        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); Invalidate(); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        // ---- mouse and keys
        bool mouseSelecting, sizingCursor; int sizingCol = -1, sizingX, sizingW; Cursor oldCursor;
        int ColBorderAt(int x, int y)
        {
            if (AllowResizing == AllowResizingEnum.None || AllowResizing == AllowResizingEnum.Rows || AllowResizing == AllowResizingEnum.RowsUniform) return -1;
            Arrange();
            if (lRows.Count == 0 || rows.Fixed == 0 || y >= FixedH) return -1;
            foreach (var lc in lCols) { var rc = Mirror(lc[1], 0, lc[2], 1); int edge = Rtl ? rc.Left : rc.Right; if (Math.Abs(x - edge) <= 3 && cols[lc[0]].AllowResizing) return lc[0]; }
            return -1;
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (editor == null) Focus();
            var hm = HitTest(e.X, e.Y); MouseRow = hm.Row; MouseCol = hm.Column;
            sizingCol = e.Button == MouseButtons.Left ? ColBorderAt(e.X, e.Y) : -1;
            if (sizingCol >= 0) { sizingX = e.X; sizingW = cols[sizingCol].WidthDisplay; return; }
            base.OnMouseDown(e);
            var h = HitTest(e.X, e.Y); if (h.Row < 0 || h.Column < 0) return;
            var bm = new RowColEventArgs(h.Row, h.Column); BeforeMouseDown?.Invoke(this, bm); if (bm.Cancel) return;
            if (e.Button != MouseButtons.Left) { if (h.Row >= rows.Fixed && h.Column >= cols.Fixed && !IsCellSelected(h.Row, h.Column)) Select(h.Row, h.Column); return; }
            if (h.Row < rows.Fixed)
            {
                if (h.Column >= cols.Fixed && AllowSorting != AllowSortingEnum.None && cols[h.Column].AllowSorting && rows.Count > rows.Fixed)
                {
                    var order = cols[h.Column].Sort == SortFlags.Ascending ? SortFlags.Descending : SortFlags.Ascending;
                    var se = new SortColEventArgs(h.Column, order); BeforeSort?.Invoke(this, se);
                    if (!se.Cancel) { if (!se.Handled) Sort(se.Order, h.Column); AfterSort?.Invoke(this, se); }
                }
                else if (h.Column >= cols.Fixed && rows.Count > rows.Fixed) Select(rows.Fixed, h.Column, rows.Count - 1, h.Column, false);
                return;
            }
            if (h.Column < cols.Fixed) { if (cols.Count > cols.Fixed) Select(h.Row, cols.Fixed, h.Row, cols.Count - 1, false); return; }
            var R = rows[h.Row];
            if (R.isNode && h.Column == Tree.Column && Rectangle.Inflate(Glyph(GetCellRect(h.Row, h.Column), R), 3, 3).Contains(e.Location)) { var ce = new RowColEventArgs(h.Row, h.Column); BeforeCollapse?.Invoke(this, ce); if (!ce.Cancel) { R.Node.Collapsed = !R.collapsed; AfterCollapse?.Invoke(this, ce); } }
            if ((ModifierKeys & Keys.Shift) != 0 && row >= 0) Select(row, col, h.Row, h.Column, true);
            else if (SelectionMode == SelectionModeEnum.ListBox && (ModifierKeys & Keys.Control) != 0) { R.Selected = !R.Selected; Select(h.Row, h.Column); Invalidate(); }
            else
            {
                bool same = h.Row == row && h.Column == col;
                if (SelectionMode == SelectionModeEnum.ListBox) foreach (var x in rows) x.Selected = false;
                Select(h.Row, h.Column);
                if (SelectionMode == SelectionModeEnum.ListBox) R.Selected = true;
                if (GetCellCheck(h.Row, h.Column) != CheckEnum.None) ToggleCheck(h.Row, h.Column);
                else if (same && CanEdit(h.Row, h.Column) && !string.IsNullOrEmpty(ComboListOf(h.Row, h.Column))) StartEditing(h.Row, h.Column);
                mouseSelecting = true;
            }
        }
        protected override void OnMouseMove(MouseEventArgs e)
        {
            if (sizingCol >= 0) { cols[sizingCol].Width = Math.Max(4, sizingW + (Rtl ? sizingX - e.X : e.X - sizingX)); return; }
            bool edge = ColBorderAt(e.X, e.Y) >= 0;
            if (edge != sizingCursor) { sizingCursor = edge; if (edge) { oldCursor = Cursor; Cursor = Cursors.VSplit; } else Cursor = oldCursor; }
            base.OnMouseMove(e);
            var h = HitTest(e.X, e.Y); MouseRow = h.Row; MouseCol = h.Column;
            if (mouseSelecting && e.Button == MouseButtons.Left && h.Row >= rows.Fixed && h.Column >= cols.Fixed && (h.Row != rowSel || h.Column != colSel) && SelectionMode != SelectionModeEnum.Cell)
                Select(row, col, h.Row, h.Column, false);
        }
        protected override void OnMouseUp(MouseEventArgs e) { mouseSelecting = false; if (sizingCol >= 0) { sizingCol = -1; return; } base.OnMouseUp(e); }
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (!vsb.Visible) return;
            vsb.Value = Math.Max(0, Math.Min(vsb.Maximum - vsb.LargeChange + 1, vsb.Value - Math.Sign(e.Delta) * 3));
            FinishEditing(); Invalidate();
        }
        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            var h = HitTest(); if (h.Row >= rows.Fixed && h.Column >= cols.Fixed && h.Row == row && h.Column == col && GetCellCheck(row, col) == CheckEnum.None) StartEditing(row, col);
        }
        protected override bool IsInputKey(Keys k)
        {
            switch (k & Keys.KeyCode) { case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.Home: case Keys.End: case Keys.PageUp: case Keys.PageDown: return true; case Keys.Enter: return KeyActionEnter != KeyActionEnum.None; case Keys.Tab: return KeyActionTab != KeyActionEnum.None; }
            return base.IsInputKey(k);
        }
        protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); if (!e.Handled) Navigate(e); }
        void Navigate(KeyEventArgs e)
        {
            // An empty list that takes new rows: Down starts its first row.
            if (row < 0) { if (e.KeyCode == Keys.Down && AllowAddNew && AllowEditing && AddNewRow() && rows.Count > rows.Fixed) Select(rows.Count - 1, Math.Max(col, cols.Fixed)); return; }
            int r = row, c = col; bool ext = e.Shift && SelectionMode != SelectionModeEnum.Cell;
            int rs = ext ? rowSel : row, cs = ext ? colSel : col;
            switch (e.KeyCode)
            {
                case Keys.Up: rs = NextRow(rs, -1); break;
                case Keys.Down: if (AllowAddNew && AllowEditing && !ext && rs == vRows.LastOrDefault() && !AddNewRow()) return; rs = NextRow(rs, 1); break;
                case Keys.Left: cs = NextCol(cs, Rtl ? 1 : -1); break;
                case Keys.Right: cs = NextCol(cs, Rtl ? -1 : 1); break;
                case Keys.PageUp: rs = NextRow(rs, -Math.Max(1, lRows.Count - rows.Fixed - 1)); break;
                case Keys.PageDown: rs = NextRow(rs, Math.Max(1, lRows.Count - rows.Fixed - 1)); break;
                case Keys.Home: if (e.Control) rs = vRows.FirstOrDefault(); cs = vCols.FirstOrDefault(); break;
                case Keys.End: if (e.Control) rs = vRows.LastOrDefault(); cs = vCols.LastOrDefault(); break;
                case Keys.Enter: if (KeyActionEnter == KeyActionEnum.MoveDown) rs = NextRow(rs, 1); else if (KeyActionEnter != KeyActionEnum.None) cs = NextCol(cs, 1); ext = false; break;
                case Keys.Tab: if (KeyActionTab == KeyActionEnum.None) return; cs = NextCol(cs, e.Shift ? -1 : 1); ext = false; break;
                case Keys.F2: StartEditing(row, col); e.Handled = true; return;
                case Keys.Space: if (GetCellCheck(row, col) != CheckEnum.None) { ToggleCheck(row, col); e.Handled = true; } return;
                case Keys.Delete:
                    var sel = Selection; var m = SelectionMode;
                    bool whole = m == SelectionModeEnum.Row || m == SelectionModeEnum.RowRange || m == SelectionModeEnum.ListBox || (sel.LeftCol <= cols.Fixed && sel.RightCol >= cols.Count - 1);
                    if (AllowDelete && row >= rows.Fixed && whole) { for (int k = sel.BottomRow; k >= Math.Max(rows.Fixed, sel.TopRow); k--) DeleteRow(k); e.Handled = true; }
                    return;
                case Keys.C: if (e.Control && AutoClipboard) { Clipboard.SetText(Selection.Clip); e.Handled = true; } return;
                case Keys.V: if (e.Control && AutoClipboard && AllowEditing && Clipboard.ContainsText()) { var s = Selection; s.Clip = Clipboard.GetText(); e.Handled = true; } return;
                default: return;
            }
            e.Handled = true;
            if (ext) Select(row, col, rs, cs, true); else Select(rs, cs);
        }
        bool AddNewRow()
        {
            var e = new RowColEventArgs(rows.Count, col); BeforeAddRow?.Invoke(this, e); if (e.Cancel) return false;
            if (view != null) view.Table.Rows.Add(view.Table.NewRow()); else rows.Add();
            Arrange(); AfterAddRow?.Invoke(this, new RowColEventArgs(rows.Count - 1, col));
            return true;
        }
        void DeleteRow(int r)
        {
            var e = new RowColEventArgs(r, col); BeforeDeleteRow?.Invoke(this, e); if (e.Cancel) return;
            var R = rows[r];
            if (R.drv != null) R.drv.Delete(); else rows.Remove(r);
            AfterDeleteRow?.Invoke(this, new RowColEventArgs(r, col));
        }
        int NextRow(int r, int d)
        {
            int k = vRows.IndexOf(r); if (k < 0) return vRows.Count > 0 ? vRows[0] : r;
            k = Math.Max(0, Math.Min(vRows.Count - 1, k + d)); return vRows[k];
        }
        int NextCol(int c, int d)
        {
            int k = vCols.IndexOf(c); if (k < 0) return vCols.Count > 0 ? vCols[0] : c;
            k = Math.Max(0, Math.Min(vCols.Count - 1, k + d)); return vCols[k];
        }
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || row < rows.Fixed || col < cols.Fixed || e.KeyChar < ' ') return;
            if (CanEdit(row, col) && GetCellCheck(row, col) == CheckEnum.None)
            {
                var ke = new KeyPressEditEventArgs(row, col, e.KeyChar); KeyPressEdit?.Invoke(this, ke);
                if (ke.Handled) { e.Handled = true; return; }
                if (StartEditing(row, col) && editor is TextBox tb) { tb.Text = e.KeyChar.ToString(); tb.SelectionStart = 1; }
                e.Handled = true; return;
            }
            if (AutoSearch == AutoSearchEnum.None) return;
            if ((DateTime.Now - searchTime).TotalSeconds > Math.Max(1, AutoSearchDelay)) search = "";
            searchTime = DateTime.Now; search += e.KeyChar;
            int start = AutoSearch == AutoSearchEnum.FromCursor ? row : rows.Fixed;
            int found = FindRow(search, start, col, false, false, true);
            if (found >= 0) Select(found, col); else search = "";
            e.Handled = true;
        }

        // ---- editing
        // A node row's cells stay shut, but its check boxes take the user's click or Space (C1's AllowNodeCellCheck).
        internal bool CanEdit(int r, int c, bool check = false) => AllowEditing && r >= rows.Fixed && c >= cols.Fixed && r < rows.Count && c < cols.Count && cols[c].AllowEditing && rows[r].AllowEditing && (check || !rows[r].isNode);
        internal string cellComboList;
        string ComboListOf(int r, int c) => GetCellStyle(r, c)?.ComboList ?? (string.IsNullOrEmpty(cellComboList) ? cols[c].ComboList : cellComboList);
        void ToggleCheck(int r, int c)
        {
            if (!CanEdit(r, c, true)) return;
            var be = new RowColEventArgs(r, c); BeforeEdit?.Invoke(this, be); if (be.Cancel) return;
            var now = GetCellCheck(r, c) == CheckEnum.Checked ? CheckEnum.Unchecked : CheckEnum.Checked;
            var ve = new ValidateEditEventArgs(r, c) { Checkbox = now }; ValidateEdit?.Invoke(this, ve); if (ve.Cancel) return;
            SetCellCheck(r, c, now);
            AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
        }
        public Control Editor { get => editor; set { } }
        public string EditText { get => editor?.Text; set { if (editor != null) editor.Text = value; } }
        public int EditSelLength { get => (editor as TextBox)?.SelectionLength ?? 0; set { if (editor is TextBox t) t.SelectionLength = value; } }
        public int EditSelStart { get => (editor as TextBox)?.SelectionStart ?? 0; set { if (editor is TextBox t) t.SelectionStart = value; } }
        public string EditSelText { get => (editor as TextBox)?.SelectedText ?? ""; set { if (editor is TextBox t) t.SelectedText = value; } }
        public ComboBox ComboBoxEditor => editor as ComboBox;
        public TextBox TextBoxEditor => editor as TextBox;
        public bool StartEditing() => StartEditing(row, col);
        public bool StartEditing(int r, int c)
        {
            if (editor != null) { if (r == editRow && c == editCol) return true; if (!FinishEditing(false)) return false; }
            if (!CanEdit(r, c)) return false;
            if (r != row || c != col) Select(r, c);
            var be = new RowColEventArgs(r, c); BeforeEdit?.Invoke(this, be); if (be.Cancel) return false;
            var se = new RowColEventArgs(r, c); StartEdit?.Invoke(this, se); if (se.Cancel) return false;
            var list = ComboListOf(r, c);
            Control ed = GetCellStyle(r, c)?.Editor ?? cols[c].Editor; ownEditor = ed == null;
            if (ed == null && !string.IsNullOrEmpty(list) && list != "...")
            {
                var cb = new ComboBox { DropDownStyle = list.StartsWith("|") ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList };
                // A translated list ("#key;text", "#key*col;text") shows the texts and gives the cell the keys.
                var keys = new List<string>();
                foreach (var s in list.Split('|')) if (s != "" && s != "...") { var m = Regex.Match(s, @"^#([^;*]*)(\*\d+)?;"); keys.Add(m.Success ? m.Groups[1].Value : null); cb.Items.Add(s.Substring(m.Length)); }
                if (keys.Any(k => k != null)) cb.Tag = keys;
                cb.SelectionChangeCommitted += (s, e) => ComboCloseUp?.Invoke(this, new RowColEventArgs(editRow, editCol));
                ed = cb;
            }
            if (ed == null) ed = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.None, MaxLength = EditMaxLength > 0 ? EditMaxLength : 32767 };
            editor = ed; editRow = r; editCol = c;
            var v = GetData(r, c);
            var text = v == null || v is DBNull ? "" : v is IFormattable && !(v is DateTime) && !(v is double || v is decimal || v is float) ? Convert.ToString(v) : GetDataDisplay(r, c);
            if (ed is ComboBox kcb && kcb.Tag is List<string> ks && ks.Contains(text)) kcb.SelectedIndex = ks.IndexOf(text);
            else if (ed is ComboBox cbx && cbx.DropDownStyle == ComboBoxStyle.DropDownList) cbx.SelectedIndex = cbx.Items.IndexOf(text); else ed.Text = text;
            ed.Font = ResolveStyle(r, c).Font; ed.RightToLeft = RightToLeft;
            ShowCell(r, c);
            var rc = GetCellRect(r, c); ed.Bounds = new Rectangle(rc.X + 1, rc.Y + 2, rc.Width - 2, rc.Height - 3);
            ed.KeyDown += Editor_KeyDown; ed.KeyPress += Editor_KeyPress; ed.KeyUp += Editor_KeyUp; ed.TextChanged += Editor_TextChanged; ed.Leave += Editor_Leave;
            if (ed.Parent != this) Controls.Add(ed); ed.Visible = true; ed.BringToFront();
            SetupEditor?.Invoke(this, new RowColEventArgs(r, c));
            if (editor == null) return false;
            ed.Focus(); if (ed is TextBox t2) t2.SelectAll();
            return true;
        }
        void Editor_KeyDown(object sender, KeyEventArgs e)
        {
            var ke = new KeyEditEventArgs(editRow, editCol, e.KeyData); KeyDownEdit?.Invoke(this, ke);
            if (ke.Handled) { e.Handled = true; return; }
            bool combo = sender is ComboBox cb && cb.DroppedDown;
            switch (e.KeyCode)
            {
                case Keys.Escape: FinishEditing(true); Focus(); e.Handled = true; break;
                case Keys.Enter: if (FinishEditing(false) && editor == null) { Focus(); Navigate(new KeyEventArgs(Keys.Enter)); } e.Handled = true; e.SuppressKeyPress = true; break;
                case Keys.Tab: if (FinishEditing(false) && editor == null) { Focus(); Navigate(new KeyEventArgs(e.KeyData)); } e.Handled = true; break;
                case Keys.Up: case Keys.Down: if (!combo && !(sender is ComboBox)) { if (FinishEditing(false) && editor == null) { Focus(); Navigate(new KeyEventArgs(e.KeyData)); } e.Handled = true; } break;
            }
        }
        void Editor_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r' || e.KeyChar == (char)Keys.Escape || e.KeyChar == '\t') { e.Handled = true; return; }
            var ke = new KeyPressEditEventArgs(editRow, editCol, e.KeyChar); KeyPressEdit?.Invoke(this, ke);
            e.Handled = ke.Handled; if (ke.KeyChar != e.KeyChar) e.KeyChar = ke.KeyChar;
        }
        void Editor_KeyUp(object sender, KeyEventArgs e) { if (editor == null) return; var ke = new KeyEditEventArgs(editRow, editCol, e.KeyData); KeyUpEdit?.Invoke(this, ke); e.Handled = ke.Handled; }
        void Editor_TextChanged(object sender, EventArgs e) => ChangeEdit?.Invoke(this, EventArgs.Empty);
        void Editor_Leave(object sender, EventArgs e) { if (editor != null && !finishing && !FinishEditing(false)) FinishEditing(true); }
        bool finishing;
        public bool FinishEditing() => FinishEditing(false);
        public bool FinishEditing(bool cancel)
        {
            if (editor == null || finishing) return true;
            finishing = true;
            try
            {
                int r = editRow, c = editCol; var ed = editor;
                if (!cancel)
                {
                    var ve = new ValidateEditEventArgs(r, c); ValidateEdit?.Invoke(this, ve);
                    if (ve.Cancel) return false;
                    var text = ed.Text; if (ed is ComboBox ecb && ecb.SelectedIndex != ecb.FindStringExact(text)) ecb.SelectedIndex = ecb.FindStringExact(text);
                    if (ed is ComboBox kcb && kcb.Tag is List<string> ks && kcb.SelectedIndex >= 0) text = ks[kcb.SelectedIndex] ?? text;
                    if (!SetDataEdit(r, c, text)) return false;
                }
                editor = null; editRow = editCol = -1;
                ed.KeyDown -= Editor_KeyDown; ed.KeyPress -= Editor_KeyPress; ed.KeyUp -= Editor_KeyUp; ed.TextChanged -= Editor_TextChanged; ed.Leave -= Editor_Leave;
                bool had = ed.ContainsFocus; ed.Visible = false; if (had) Focus();
                if (ownEditor) { Controls.Remove(ed); ed.Dispose(); }
                LeaveEdit?.Invoke(this, new RowColEventArgs(r, c));
                if (!cancel) AfterEdit?.Invoke(this, new RowColEventArgs(r, c));
                Invalidate();
                return true;
            }
            finally { finishing = false; }
        }
        bool SetDataEdit(int r, int c, string text)
        {
            var R = rows[r]; var C = cols[c]; int b = BoundIndex(R, C);
            var t = b >= 0 ? R.drv.Row.Table.Columns[b].DataType : C.DataType;
            object v = text;
            var map = GetCellStyle(r, c)?.DataMap ?? C.DataMap;
            if (map != null) foreach (DictionaryEntry de in map) if (Convert.ToString(de.Value) == text) { v = de.Key; break; }
            try { if (t != null) v = Coerce(v, t); } catch (Exception) { return false; }
            try { return SetData(r, c, v, false); } catch (Exception) { return false; }
        }

        // ---- sort, search, aggregate, subtotal, outline
        public void Sort(SortFlags order, int col) => Sort(order, col, col);
        public void Sort(SortFlags order, string col) => Sort(order, ColIndexOf(col));
        public void Sort(SortFlags order, CellRange rg) => Sort(order, rg.LeftCol, rg.RightCol);
        public void Sort(SortFlags order, int col1, int col2)
        {
            FinishEditing(true);
            if (view != null && col1 == col2 && cols[col1].name != null && view.Table.Columns.Contains(cols[col1].name))
            {
                foreach (var x in cols) x.Sort = SortFlags.None;
                cols[col1].Sort = (order & SortFlags.Descending) != 0 ? SortFlags.Descending : SortFlags.Ascending;
                view.Sort = "[" + cols[col1].name + "]" + ((order & SortFlags.Descending) != 0 ? " DESC" : "");
                return;
            }
            var keys = new List<int>(); for (int c = Math.Min(col1, col2); c <= Math.Max(col1, col2); c++) keys.Add(c);
            var data = rows.list.Skip(rows.Fixed).ToList();
            var sorted = data.Select((R, i) => new { R, i }).OrderBy(x => x.R, Comparer<Row>.Create((a, b) =>
            {
                foreach (var c in keys)
                {
                    var o = (order & SortFlags.UseColSort) != 0 ? cols[c].Sort : order;
                    if (o == SortFlags.None || o == SortFlags.UseColSort) continue;
                    int k = CompareValues(GetData(a.index, c), GetData(b.index, c));
                    if (k != 0) return (o & SortFlags.Descending) != 0 ? -k : k;
                }
                return 0;
            })).ThenBy(x => x.i).Select(x => x.R).ToList();
            if (col1 == col2) { foreach (var x in cols) x.Sort = SortFlags.None; cols[col1].Sort = (order & SortFlags.Descending) != 0 ? SortFlags.Descending : SortFlags.Ascending; }
            rows.Reset(rows.list.Take(rows.Fixed).Concat(sorted).ToList());
            Changed();
        }
        internal int CompareValues(object a, object b)
        {
            if (CustomComparer != null) return CustomComparer.Compare(a, b);
            bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
            if (na || nb) return na == nb ? 0 : na ? -1 : 1;
            if (IsNumber(a) && IsNumber(b)) return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b));
            if (a is DateTime da && b is DateTime db) return da.CompareTo(db);
            if (a is string sa && b is string sb && double.TryParse(sa, out var xa) && double.TryParse(sb, out var xb)) return xa.CompareTo(xb);
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCultureIgnoreCase);
        }
        static bool IsNumber(object v) => v is byte || v is short || v is int || v is long || v is float || v is double || v is decimal || v is sbyte || v is ushort || v is uint || v is ulong;
        public int FindRow(object value, int rowStart, int col) => FindRow(value, rowStart, col, false, true, false);
        public int FindRow(object value, int rowStart, int col, bool caseSensitive) => FindRow(value, rowStart, col, caseSensitive, true, false);
        public int FindRow(object value, int rowStart, int col, bool caseSensitive, bool fullMatch) => FindRow(value, rowStart, col, caseSensitive, fullMatch, false);
        public int FindRow(string value, int rowStart, int col, bool caseSensitive, bool fullMatch, bool wrap) => FindRow((object)value, rowStart, col, caseSensitive, fullMatch, wrap);
        public int FindRow(object value, int rowStart, int col, bool caseSensitive, bool fullMatch, bool wrap)
        {
            var s = Convert.ToString(value); var cmp = caseSensitive ? StringComparison.CurrentCulture : StringComparison.CurrentCultureIgnoreCase;
            int n = rows.Count; if (rowStart < 0) rowStart = 0;
            for (int i = 0; i < (wrap ? n : n - rowStart); i++)
            {
                int r = (rowStart + i) % n; if (r < rows.Fixed && wrap) continue;
                var v = GetData(r, col);
                if (!(value is string) && value != null && v != null && !(v is DBNull) && CompareValues(v, value) == 0 && !(v is string)) return r;
                var d = Convert.ToString(v);
                if (fullMatch ? string.Equals(d, s, cmp) : d.StartsWith(s, cmp)) return r;
                if (!fullMatch && GetDataDisplay(r, col).StartsWith(s, cmp)) return r;
            }
            return -1;
        }
        public int FindRowRegex(string pattern, int rowStart, int col, bool wrap)
        {
            var re = new Regex(pattern);
            for (int i = 0, n = rows.Count; i < (wrap ? n : n - Math.Max(0, rowStart)); i++) { int r = (Math.Max(0, rowStart) + i) % n; if (re.IsMatch(GetDataDisplay(r, col))) return r; }
            return -1;
        }
        public int FindRow(object value, int rowStart, string col, bool caseSensitive, bool fullMatch, bool wrap) => FindRow(value, rowStart, ColIndexOf(col), caseSensitive, fullMatch, wrap);
        public double Aggregate(AggregateEnum f) => Aggregate(f, Selection, AggregateFlags.None);
        public double Aggregate(AggregateEnum f, CellRange rg) => Aggregate(f, rg, AggregateFlags.None);
        public double Aggregate(AggregateEnum f, int r1, int c1, int r2, int c2) => Aggregate(f, GetCellRange(r1, c1, r2, c2), AggregateFlags.None);
        public double Aggregate(AggregateEnum f, int r1, int c1, int r2, int c2, AggregateFlags flags) => Aggregate(f, GetCellRange(r1, c1, r2, c2), flags);
        public double Aggregate(AggregateEnum f, CellRange rg, AggregateFlags flags)
        {
            var vals = new List<double>(); int count = 0;
            for (int r = rg.TopRow; r <= rg.BottomRow; r++)
            {
                if ((flags & AggregateFlags.ExcludeNodes) != 0 && rows[r].isNode) continue;
                for (int c = rg.LeftCol; c <= rg.RightCol; c++)
                {
                    var v = GetData(r, c); if (v == null || v is DBNull || (v is string s0 && s0.Trim() == "")) continue;
                    count++;
                    if (IsNumber(v)) vals.Add(Convert.ToDouble(v));
                    else if (v is string s && double.TryParse(s.Replace(",", ""), NumberStyles.Any, CultureInfo.CurrentCulture, out var d)) vals.Add(d);
                    else if (v is DateTime dt && (flags & AggregateFlags.AggregateDates) != 0) vals.Add(dt.ToOADate());
                }
            }
            return Calc(f, vals, count);
        }
        static double Calc(AggregateEnum f, List<double> v, int count)
        {
            int n = v.Count;
            switch (f)
            {
                case AggregateEnum.Sum: case AggregateEnum.Percent: return v.Sum();
                case AggregateEnum.Count: return count;
                case AggregateEnum.Average: return n == 0 ? 0 : v.Average();
                case AggregateEnum.Max: return n == 0 ? 0 : v.Max();
                case AggregateEnum.Min: return n == 0 ? 0 : v.Min();
                case AggregateEnum.Var: case AggregateEnum.Std: case AggregateEnum.VarPop: case AggregateEnum.StdPop:
                    if (n < 2) return 0;
                    double m = v.Average(), ss = v.Sum(x => (x - m) * (x - m));
                    double variance = ss / (f == AggregateEnum.VarPop || f == AggregateEnum.StdPop ? n : n - 1);
                    return f == AggregateEnum.Std || f == AggregateEnum.StdPop ? Math.Sqrt(variance) : variance;
            }
            return 0;
        }
        public void Subtotal(AggregateEnum f) => Subtotal(f, -1, -1, -1, -1, null);
        // groupOn: a group breaks where any column from the first scrollable one up to groupOn changes, and its row takes those columns' values (the caption at groupOn).
        public void Subtotal(AggregateEnum f, int level, int groupOn, int totalOn) => Subtotal(f, level, groupOn, totalOn, null);
        public void Subtotal(AggregateEnum f, int level, int groupOn, int totalOn, string caption) => Subtotal(f, level, groupOn < 0 ? groupOn : Math.Min(cols.Fixed, groupOn), groupOn, totalOn, caption, true);
        public void Subtotal(AggregateEnum f, int level, string groupOn, string totalOn) => Subtotal(f, level, cols.IndexOf(groupOn), cols.IndexOf(groupOn), cols.IndexOf(totalOn), null);
        public void Subtotal(AggregateEnum f, int level, string groupOn, string totalOn, string caption) => Subtotal(f, level, cols.IndexOf(groupOn), cols.IndexOf(groupOn), cols.IndexOf(totalOn), caption);
        public void Subtotal(AggregateEnum f, int level, int groupFrom, int groupTo, int totalOn, string caption) => Subtotal(f, level, groupFrom, groupTo, totalOn, caption, false);
        void Subtotal(AggregateEnum f, int level, int groupFrom, int groupTo, int totalOn, string caption, bool copyGroup)
        {
            FinishEditing(true);
            if (f == AggregateEnum.Clear)
            {
                rows.Reset(rows.list.Where((x, i) => i < rows.Fixed || !x.isNode).ToList());
                foreach (var x in rows) x.outlineHidden = false;
                Changed(); return;
            }
            bool below = SubtotalPosition == SubtotalPositionEnum.BelowData;
            var result = rows.list.Take(rows.Fixed).ToList();
            var group = new List<Row>(); string key = null; Row existing = null;
            var src = rows.list.Skip(rows.Fixed).ToList();
            Func<Row, string> keyOf = R => { if (groupFrom < 0) return ""; var sb = new StringBuilder(); for (int c = Math.Min(groupFrom, groupTo); c <= Math.Max(groupFrom, groupTo); c++) sb.Append(Convert.ToString(GetData(R.index, c))).Append('\u0001'); return sb.ToString(); };
            Action flush = () =>
            {
                if (group.Count == 0) return;
                var node = existing;
                if (node == null) { node = new Row { isNode = true, level = level, grid = this }; if (below) result.Add(node); else result.Insert(result.Count - group.Count, node); if (copyGroup) for (int c = groupFrom; c < groupTo; c++) node.data[cols[c]] = GetData(group[0].index, c); }
                var vals = new List<double>(); int count = 0;
                foreach (var g in group)
                {
                    if (totalOn < 0) break;
                    var v = GetData(g.index, totalOn); if (v == null || v is DBNull) continue; count++;
                    if (IsNumber(v)) vals.Add(Convert.ToDouble(v)); else if (double.TryParse(Convert.ToString(v).Replace(",", ""), out var d)) vals.Add(d);
                }
                int gc = groupFrom >= 0 ? (copyGroup ? groupTo : Math.Min(groupFrom, groupTo)) : Math.Max(cols.Fixed, Tree.Column);
                var gv = groupFrom >= 0 ? GetDataDisplay(group[0].index, gc) : "";
                var cap = caption == null ? (groupFrom >= 0 ? gv : "Grand Total") : caption.Contains("{0}") ? string.Format(caption, gv) : caption.Replace("%s", gv); // "%s" is the classic (VSFlexGrid) placeholder
                if (gc >= 0 && gc < cols.Count) node.data[cols[gc]] = cap;
                object agg = null;
                if (f != AggregateEnum.None && totalOn >= 0) { agg = Calc(f, vals, count); node.data[cols[totalOn]] = agg; }
                var se = new SubtotalEventArgs { Level = level, GroupFrom = groupFrom, GroupTo = groupTo, TotalOn = totalOn, Caption = cap, AggregateValue = agg, Function = f };
                group.Clear(); existing = null;
                pending.Add(Tuple.Create(node, se));
            };
            pending.Clear();
            foreach (var R in src)
            {
                if (R.isNode)
                {
                    if (R.level < level) { flush(); key = null; }
                    else if (R.level == level) { if (below) { existing = R; flush(); existing = null; } else { flush(); existing = R; } key = null; }
                    result.Add(R); continue;
                }
                var k = keyOf(R);
                if (key != null && k != key) flush();
                key = k; group.Add(R); result.Add(R);
            }
            flush();
            rows.Reset(result);
            foreach (var p in pending) { p.Item2.Row = p.Item1.index; BeforeSubtotal?.Invoke(this, p.Item2); AfterSubtotal?.Invoke(this, p.Item2); }
            Changed();
        }
        readonly List<Tuple<Row, SubtotalEventArgs>> pending = new List<Tuple<Row, SubtotalEventArgs>>();
        internal void ApplyOutline()
        {
            bool below = SubtotalPosition == SubtotalPositionEnum.BelowData;
            var hide = int.MaxValue;
            for (int k = rows.Fixed; k < rows.Count; k++)
            {
                var R = rows[below ? rows.Count - 1 - k + rows.Fixed : k];
                if (R.isNode) { if (R.level <= hide) { R.outlineHidden = false; hide = R.collapsed ? R.level : int.MaxValue; } else R.outlineHidden = true; }
                else R.outlineHidden = hide != int.MaxValue;
            }
            Changed();
        }

        public IEnumerable<Node> Nodes => rows.Where(x => x.isNode).Select(x => x.Node).ToList();
        public string Clip { get => Selection.Clip; set { var s = Selection; s.Clip = value; } }
        public void AddItem(string item) => AddItem(item, rows.Count);
        public void AddItem(string item, int index)
        {
            var r = rows.Insert(index).index;
            var parts = (item ?? "").Split(ClipSeparators.Length > 0 ? ClipSeparators[0] : '\t');
            for (int c = 0; c < parts.Length && c < cols.Count; c++) if (parts[c] != "") { if (!SetData(r, c, parts[c], true)) SetData(r, c, parts[c], false); }
        }
        public void RemoveItem() => RemoveItem(rows.Count - 1);
        public void RemoveItem(int index) { if (index >= 0 && index < rows.Count) rows.Remove(index); }

        // ---- filters: a row shows when every column's condition holds
        public void ApplyFilters()
        {
            for (int r = rows.Fixed; r < rows.Count; r++)
            {
                bool ok = true;
                foreach (var c in cols) if (c.Filter is ColumnFilter f && f.ConditionFilter.IsActive && !f.ConditionFilter.Test(this, GetData(r, c.index))) { ok = false; break; }
                rows[r].filterHidden = !ok;
            }
            Changed(); AfterFilter?.Invoke(this, EventArgs.Empty);
        }
        public void ClearFilter() { foreach (var c in cols) (c.Filter as ColumnFilter)?.Reset(); ApplyFilters(); }
        public void ClearFilter(int col) { (cols[col].Filter as ColumnFilter)?.Reset(); ApplyFilters(); }

        // ---- sizing
        public void AutoSizeCols() => AutoSizeCols(0, cols.Count - 1, 4);
        public void AutoSizeCols(int c1, int c2, int extra) => AutoSizeCols(0, c1, rows.Count - 1, c2, extra, 0);
        public void AutoSizeCols(int r1, int c1, int r2, int c2, int extra, int flags)
        {
            using (var g = CreateGraphics())
                for (int c = Math.Max(0, c1); c <= c2 && c < cols.Count; c++)
                {
                    int w = 20;
                    for (int r = Math.Max(0, r1); r <= r2 && r < rows.Count && r < 200; r++) w = Math.Max(w, TextRenderer.MeasureText(g, GetDataDisplay(r, c), Font).Width + extra + 4);
                    cols[c].width = w;
                }
            Changed();
        }
        public void AutoSizeCol(int c) => AutoSizeCols(c, c, 4);
        /// <summary>
        /// Both row-sizing methods are empty here: row heights stay as they are, whereas C1's grid
        /// sizes rows to fit their content.
        /// </summary>
        public void AutoSizeRows() { }
        public void AutoSizeRow(int r) { }

        // ---- files
        public void SaveGrid(string file, FileFormatEnum format) => SaveGrid(file, format, FileFlags.None, Encoding.UTF8);
        public void SaveGrid(string file, FileFormatEnum format, FileFlags flags) => SaveGrid(file, format, flags, Encoding.UTF8);
        public void SaveGrid(string file, FileFormatEnum format, bool fixedCells) => SaveGrid(file, format, fixedCells ? FileFlags.IncludeFixedCells : FileFlags.None, Encoding.UTF8);
        public void SaveGrid(string file, FileFormatEnum format, FileFlags flags, Encoding enc)
        {
            if (format == FileFormatEnum.Excel) { SaveExcel(file, flags); return; }
            char sep = format == FileFormatEnum.TextComma ? ',' : format == FileFormatEnum.TextCustom && ClipSeparators.Length > 0 ? ClipSeparators[0] : '\t';
            var sb = new StringBuilder();
            foreach (var line in Matrix(flags)) sb.AppendLine(string.Join(sep.ToString(), line.Select(s => sep == ',' && (s.Contains(",") || s.Contains("\"") || s.Contains("\n")) ? "\"" + s.Replace("\"", "\"\"") + "\"" : s)));
            File.WriteAllText(file, sb.ToString(), enc);
        }
        internal IEnumerable<List<string>> Matrix(FileFlags flags)
        {
            bool fx = (flags & FileFlags.IncludeFixedCells) != 0, vis = (flags & FileFlags.VisibleOnly) != 0, disp = (flags & FileFlags.AsDisplayed) != 0;
            for (int r = fx ? 0 : rows.Fixed; r < rows.Count; r++)
            {
                if (vis && !rows[r].IsVisible) continue;
                if ((flags & FileFlags.SelectedRowsOnly) != 0 && r >= rows.Fixed && !IsCellSelected(r, Math.Max(col, cols.Fixed)) && r != row) continue;
                var line = new List<string>();
                for (int c = fx ? 0 : cols.Fixed; c < cols.Count; c++) { if (vis && !cols[c].visible) continue; line.Add(disp || r < rows.Fixed ? GetDataDisplay(r, c) : Convert.ToString(GetData(r, c), CultureInfo.CurrentCulture)); }
                yield return line;
            }
        }
        public void WriteXml(string file)
        {
            var doc = new System.Xml.Linq.XElement("C1FlexGrid", new System.Xml.Linq.XAttribute("Rows", rows.Count), new System.Xml.Linq.XAttribute("Cols", cols.Count),
                Enumerable.Range(0, rows.Count).Select(r => new System.Xml.Linq.XElement("Row", new System.Xml.Linq.XAttribute("Index", r),
                    Enumerable.Range(0, cols.Count).Where(c => GetData(r, c) != null && !(GetData(r, c) is DBNull)).Select(c => new System.Xml.Linq.XElement("Cell", new System.Xml.Linq.XAttribute("Col", c), Convert.ToString(GetData(r, c), CultureInfo.InvariantCulture))))));
            doc.Save(file);
        }
        public void LoadGrid(string file, FileFormatEnum format) => LoadGrid(file, format, FileFlags.None, Encoding.UTF8);
        public void LoadGrid(string file, FileFormatEnum format, FileFlags flags) => LoadGrid(file, format, flags, Encoding.UTF8);
        public void LoadGrid(string file, FileFormatEnum format, FileFlags flags, Encoding enc)
        {
            if (format == FileFormatEnum.Excel) { LoadExcel(file, flags); return; }
            char sep = format == FileFormatEnum.TextComma ? ',' : format == FileFormatEnum.TextCustom && ClipSeparators.Length > 0 ? ClipSeparators[0] : '\t';
            var lines = File.ReadAllLines(file, enc).Select(l => SplitLine(l, sep)).ToList();
            FillFrom(lines, (flags & FileFlags.IncludeFixedCells) != 0);
        }
        static List<object> SplitLine(string l, char sep)
        {
            var res = new List<object>(); var sb = new StringBuilder(); bool q = false;
            for (int i = 0; i < l.Length; i++)
            {
                char ch = l[i];
                if (sep == ',' && ch == '"') { if (q && i + 1 < l.Length && l[i + 1] == '"') { sb.Append('"'); i++; } else q = !q; }
                else if (ch == sep && !q) { res.Add(sb.ToString()); sb.Clear(); }
                else sb.Append(ch);
            }
            res.Add(sb.ToString()); return res;
        }
        internal void FillFrom(List<List<object>> lines, bool includeFixed)
        {
            DataSource = null;
            int r0 = includeFixed ? 0 : rows.Fixed, c0 = includeFixed ? 0 : cols.Fixed;
            rows.Count = Math.Max(rows.Fixed, r0 + lines.Count);
            cols.Count = Math.Max(cols.Fixed, c0 + (lines.Count == 0 ? 0 : lines.Max(l => l.Count)));
            for (int r = 0; r < rows.Count; r++) { rows[r].data.Clear(); }
            for (int i = 0; i < lines.Count; i++) for (int j = 0; j < lines[i].Count; j++) SetData(r0 + i, c0 + j, lines[i][j], false);
            Changed();
        }
        public void SaveExcel(string file) => SaveExcel(file, null, FileFlags.None);
        public void SaveExcel(string file, FileFlags flags) => SaveExcel(file, null, flags);
        public void SaveExcel(string file, string sheet, FileFlags flags) => XlFile.Save(this, file, sheet, flags);
        public void LoadExcel(string file) => LoadExcel(file, null, FileFlags.None);
        public void LoadExcel(string file, FileFlags flags) => LoadExcel(file, null, flags);
        public void LoadExcel(string file, string sheet) => LoadExcel(file, sheet, FileFlags.None);
        /// <summary>
        /// The flags are ignored and the sheet always fills the grid from its first fixed cell, as
        /// if IncludeFixedCells were set; C1's grid honours the flags.
        /// </summary>
        public void LoadExcel(string file, string sheet, FileFlags flags) => FillFrom(XlFile.Load(file, sheet), true);
        public string[] LoadExcelSheetNames(string file) => XlFile.SheetNames(file);

        // ---- printing: the visible cells as a text page
        public PrintDocumentGridSettings PrintParameters { get; } = new PrintDocumentGridSettings();
        public bool PrintGrid(string docName) => PrintGrid(docName, PrintGridFlags.ShowPreviewDialog, "", "");
        /// <summary>
        /// showDialog is ignored here; the preview dialog always opens.
        /// </summary>
        public bool PrintGrid(string docName, bool showDialog) => PrintGrid(docName, PrintGridFlags.ShowPreviewDialog, "", "");
        /// <summary>
        /// showDialog and both margins are ignored here; only an orientation of 2 changes the page,
        /// to landscape.
        /// </summary>
        public bool PrintGrid(string docName, bool showDialog, int orientation, int marginLR, int marginTB)
        {
            PrintParameters.PrintDocument.DefaultPageSettings.Landscape = orientation == 2;
            return PrintGrid(docName, PrintGridFlags.ShowPreviewDialog, "", "");
        }
        public bool PrintGrid(string docName, PrintGridFlags flags) => PrintGrid(docName, flags, "", "");
        /// <summary>
        /// Prints the visible cells as plain text lines, opens a preview dialog whatever the flags
        /// say and then returns true; C1's grid prints the cells with their formatting and honours
        /// flags such as printing without a dialog.
        /// </summary>
        public bool PrintGrid(string docName, PrintGridFlags flags, string header, string footer)
        {
            var doc = PrintParameters.PrintDocument; doc.DocumentName = docName;
            var lines = Matrix(FileFlags.IncludeFixedCells | FileFlags.VisibleOnly | FileFlags.AsDisplayed).Select(l => string.Join("  |  ", l)).ToList();
            int next = 0;
            System.Drawing.Printing.PrintPageEventHandler h = (s, e) =>
            {
                float y = e.MarginBounds.Top; var f = Font;
                if (next == 0 && !string.IsNullOrEmpty(header)) { e.Graphics.DrawString(header, f, Brushes.Black, e.MarginBounds.Left, y); y += f.GetHeight(e.Graphics) * 2; }
                while (next < lines.Count && y < e.MarginBounds.Bottom) { e.Graphics.DrawString(lines[next++], f, Brushes.Black, e.MarginBounds.Left, y); y += f.GetHeight(e.Graphics); }
                e.HasMorePages = next < lines.Count;
                if (!e.HasMorePages && !string.IsNullOrEmpty(footer)) e.Graphics.DrawString(footer, f, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom);
            };
            doc.PrintPage += h;
            try { using (var dlg = new PrintPreviewDialog { Document = doc }) dlg.ShowDialog(); }
            finally { doc.PrintPage -= h; }
            return true;
        }
    }

    public class HitTestInfo
    {
        internal HitTestInfo(int r, int c) { Row = r; Column = c; }
        public int Row { get; }
        public int Column { get; }
        public int Col => Column;
    }

    public class C1FlexGrid : C1FlexGridBase
    {
    }

    // Excel files through NPOI.
    internal static class XlFile
    {
        static NPOI.SS.UserModel.IWorkbook Open(string file)
        {
            using (var fs = new FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)) return NPOI.SS.UserModel.WorkbookFactory.Create(fs);
        }
        public static string[] SheetNames(string file) { var wb = Open(file); return Enumerable.Range(0, wb.NumberOfSheets).Select(i => wb.GetSheetName(i)).ToArray(); }
        public static object CellValue(NPOI.SS.UserModel.ICell c)
        {
            if (c == null) return null;
            var t = c.CellType == NPOI.SS.UserModel.CellType.Formula ? c.CachedFormulaResultType : c.CellType;
            switch (t)
            {
                case NPOI.SS.UserModel.CellType.Numeric: return NPOI.SS.UserModel.DateUtil.IsCellDateFormatted(c) ? (object)c.DateCellValue : c.NumericCellValue;
                case NPOI.SS.UserModel.CellType.String: return c.StringCellValue;
                case NPOI.SS.UserModel.CellType.Boolean: return c.BooleanCellValue;
                default: return null;
            }
        }
        public static List<List<object>> Load(string file, string sheet)
        {
            var wb = Open(file); var sh = string.IsNullOrEmpty(sheet) ? wb.GetSheetAt(0) : wb.GetSheet(sheet) ?? wb.GetSheetAt(0);
            var res = new List<List<object>>();
            for (int r = 0; r <= sh.LastRowNum; r++)
            {
                var xr = sh.GetRow(r); var line = new List<object>();
                if (xr != null) for (int c = 0; c < xr.LastCellNum; c++) line.Add(CellValue(xr.GetCell(c)));
                res.Add(line);
            }
            return res;
        }
        public static void SetCell(NPOI.SS.UserModel.IRow xr, int c, object v)
        {
            if (v == null || v is DBNull) return;
            var cell = xr.CreateCell(c);
            if (v is DateTime d) cell.SetCellValue(d);
            else if (v is bool b) cell.SetCellValue(b);
            else if (v is IConvertible && !(v is string) && !(v is char)) cell.SetCellValue(Convert.ToDouble(v));
            else cell.SetCellValue(Convert.ToString(v));
        }
        public static NPOI.SS.UserModel.IWorkbook NewBook(string file, bool xml) => xml || file.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) ? (NPOI.SS.UserModel.IWorkbook)new NPOI.XSSF.UserModel.XSSFWorkbook() : new NPOI.HSSF.UserModel.HSSFWorkbook();
        public static void Write(NPOI.SS.UserModel.IWorkbook wb, string file) { using (var fs = new FileStream(file, FileMode.Create, FileAccess.Write)) wb.Write(fs); }
        public static void Save(C1FlexGridBase g, string file, string sheet, FileFlags flags)
        {
            var wb = NewBook(file, (flags & FileFlags.OpenXml) != 0);
            var sh = wb.CreateSheet(string.IsNullOrEmpty(sheet) ? "Sheet1" : sheet);
            bool fx = (flags & FileFlags.IncludeFixedCells) != 0, vis = (flags & FileFlags.VisibleOnly) != 0, disp = (flags & FileFlags.AsDisplayed) != 0;
            int xr = 0;
            for (int r = fx ? 0 : g.Rows.Fixed; r < g.Rows.Count; r++)
            {
                if (vis && !g.Rows[r].IsVisible) continue;
                var row = sh.CreateRow(xr++); int xc = 0;
                for (int c = fx ? 0 : g.Cols.Fixed; c < g.Cols.Count; c++)
                {
                    if (vis && !g.Cols[c].Visible) continue;
                    SetCell(row, xc++, disp || r < g.Rows.Fixed ? g.GetDataDisplay(r, c) : g.GetData(r, c));
                }
            }
            Write(wb, file);
        }
    }
}

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    public enum BorderStyleEnum { None, FixedSingle, Fixed3D, XpThemes, Light3D, Raised, Inset, Flat, Single, Solid, FixedShadow, Default, Static }
}
