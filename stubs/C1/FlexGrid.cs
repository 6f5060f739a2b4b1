// Stand-in for ComponentOne C1.Win.C1FlexGrid: a drawn cell grid (fixed rows/cols counted in indexes), bound or unbound.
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
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    public enum AggregateEnum { None, Clear, Sum, Percent, Count, Average, Max, Min, Std, Var, StdPop, VarPop }
    [Flags] public enum AggregateFlags { None = 0, ExcludeNodes = 1, AggregateDates = 2, AggregateTextValues = 4 }
    public enum SubtotalPositionEnum { AboveData, BelowData }
    [Flags] public enum FileFlags { None = 0, IncludeFixedCells = 1, ExcludeEmptyRows = 2, VisibleOnly = 4, SelectedRowsOnly = 8, AsDisplayed = 16, SaveMergedRanges = 32, IncludeMergedRanges = 64, LoadMergedRanges = 64, OpenXml = 128, NoFreezing = 256, SaveTrailingEmptyColumns = 512 }
    public enum FileFormatEnum { Binary, TextComma, TextTab, TextCustom, Excel, Xml }
    public enum AutoSearchEnum { None, FromTop, FromCursor }
    public enum AllowEditingEnum { None, All }
    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, Column, ColumnRange, ListBox, MultiRange }
    public enum AllowSortingEnum { None, SingleColumn, MultiColumn, MultiColumnOnly }
    public enum AllowMergingEnum { None, Free, RestrictRows, RestrictCols, RestrictAll, FixedOnly, Spill, Nodes, Custom }
    public enum AllowDraggingEnum { None, Columns, Rows, Both }
    public enum AllowFreezingEnum { None, Columns, Rows, Both }
    public enum AllowResizingEnum { None, Columns, Rows, Both, ColumnsUniform, RowsUniform, BothUniform }
    public enum DropModeEnum { None, Manual, Automatic }
    public enum DragModeEnum { Manual, Automatic, AutomaticCopy, AutomaticMove }
    public enum ClipboardCopyModeEnum { None, DataOnly, DataAndColumnHeaders, DataAndRowHeaders, DataAndAllHeaders }
    public enum ShowSortPositionEnum { None, Auto, Left, Right, Top, Bottom, False = None }
    public enum TextAlignEnum { LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom, RightTop, RightCenter, RightBottom, GeneralTop, GeneralCenter, GeneralBottom }
    [Flags] public enum TreeStyleFlags { None = 0, Lines = 1, Symbols = 2, ButtonBar = 4, Leaf = 8, Complete = 3, Simple = 3, CompleteLeaf = 11, SimpleLeaf = 11 }
    [Flags] public enum ScrollFlags { None = 0, DelayedScroll = 1, ScrollByRowColumn = 2, AlwaysVisible = 4, ShowScrollTips = 8 }
    public enum DrawModeEnum { Normal, OwnerDraw }
    [Flags] public enum DrawCellFlags { Background = 1, Border = 2, Content = 4, All = 7 }
    public enum CheckEnum { None, Checked, Unchecked, TSChecked, TSUnchecked, TSGrayed }
    [Flags] public enum SortFlags { None = 0, Ascending = 1, Descending = 2, AsDisplayed = 4, IgnoreCase = 8, UseColSort = 16 }
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black }
    public enum BorderStyleEnum { None, Flat, Double, Raised, Inset, Groove, Fillet, Dotted }
    public enum ConditionOperator { None, Equals, NotEquals, NotEqual = NotEquals, GreaterThan, GreaterThanOrEqualTo, GreaterOrEqual = GreaterThanOrEqualTo, LessThan, LessThanOrEqualTo, LessOrEqual = LessThanOrEqualTo, Contains, BeginsWith, EndsWith }
    [Flags] public enum PrintGridFlags { None = 0, ActualSize = 0, FitToPageWidth = 2, FitToPage = 4, ShowPageSetupDialog = 8, ShowPrintDialog = 16, ShowPreviewDialog = 32, ExtendLastCol = 64 }
    public enum KeyActionEnum { None, MoveDown, MoveAcross, MoveAcrossOut, CycleOut, MoveDownOut }
    public enum FocusRectEnum { None, Light, Heavy, Solid, Raised, Inset }
    public enum HighLightEnum { Never, Always, WithFocus }
    [Flags] public enum ClearFlags { Content = 1, Style = 2, UserData = 4, All = 7 }
    public enum CellStyleEnum { Normal, Alternate, Fixed, Highlight, Focus, Editor, Search, Frozen, NewRow, EmptyArea, SelectedColumnHeader, SelectedRowHeader, GrandTotal, Subtotal0, Subtotal1, Subtotal2, Subtotal3, Subtotal4, Subtotal5 }
    public enum ImageAlignEnum { LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom, RightTop, RightCenter, RightBottom, Scale, Stretch, Tile, Hide, TileStretch }
    public enum TextEffectEnum { Flat, Raised, Inset }
    public enum TreeStyleEnum { None = 0 }

    public class RowColEventArgs : EventArgs
    {
        public RowColEventArgs(int row, int col) { Row = row; Col = col; }
        public int Row { get; set; }
        public int Col { get; set; }
        public bool Cancel { get; set; }
    }
    public class ValidateEditEventArgs : RowColEventArgs
    {
        public ValidateEditEventArgs(int row, int col) : base(row, col) { }
        public CheckEnum Checkbox { get; set; }
    }
    public class RangeEventArgs : EventArgs
    {
        public RangeEventArgs(CellRange oldRange, CellRange newRange) { OldRange = oldRange; NewRange = newRange; }
        public CellRange OldRange { get; }
        public CellRange NewRange { get; }
        public bool Cancel { get; set; }
    }
    public class KeyPressEditEventArgs : KeyPressEventArgs
    {
        public KeyPressEditEventArgs(int row, int col, char key) : base(key) { Row = row; Col = col; }
        public int Row { get; }
        public int Col { get; }
    }
    public class KeyEditEventArgs : KeyEventArgs
    {
        public KeyEditEventArgs(int row, int col, Keys keyData) : base(keyData) { Row = row; Col = col; }
        public int Row { get; }
        public int Col { get; }
    }
    public class GetErrorInfoEventArgs : EventArgs
    {
        public GetErrorInfoEventArgs(int row, int col) { Row = row; Col = col; }
        public int Row { get; }
        public int Col { get; }
        public string ErrorText { get; set; }
    }
    public class SortColEventArgs : EventArgs
    {
        public SortColEventArgs(int col, SortFlags order) { Col = col; Order = order; }
        public int Col { get; }
        public SortFlags Order { get; set; }
        public bool Cancel { get; set; }
        public bool Handled { get; set; }
    }
    public class SubtotalEventArgs : EventArgs
    {
        public int Row { get; internal set; }
        public int Level { get; internal set; }
        public int GroupFrom { get; internal set; }
        public int GroupTo { get; internal set; }
        public int TotalOn { get; internal set; }
        public string Caption { get; set; }
        public object AggregateValue { get; internal set; }
        public AggregateEnum Function { get; internal set; }
        public bool Cancel { get; set; }
    }
    public class OwnerDrawCellEventArgs : EventArgs
    {
        internal C1FlexGridBase Grid;
        public int Row { get; internal set; }
        public int Col { get; internal set; }
        public Graphics Graphics { get; internal set; }
        public Rectangle Bounds { get; internal set; }
        public CellStyle Style { get; set; }
        public string Text { get; set; }
        public Image Image { get; set; }
        public bool Handled { get; set; }
        public void DrawCell() => DrawCell(DrawCellFlags.All);
        public void DrawCell(DrawCellFlags flags) { Grid.PaintCell(Graphics, Row, Col, Bounds, Style, Text, flags); Handled = true; }
    }
    public delegate void RowColEventHandler(object sender, RowColEventArgs e);
    public delegate void RangeEventHandler(object sender, RangeEventArgs e);
    public delegate void ValidateEditEventHandler(object sender, ValidateEditEventArgs e);
    public delegate void KeyPressEditEventHandler(object sender, KeyPressEditEventArgs e);
    public delegate void KeyEditEventHandler(object sender, KeyEditEventArgs e);
    public delegate void GetErrorInfoEventHandler(object sender, GetErrorInfoEventArgs e);
    public delegate void SortColEventHandler(object sender, SortColEventArgs e);
    public delegate void SubtotalEventHandler(object sender, SubtotalEventArgs e);
    public delegate void OwnerDrawCellEventHandler(object sender, OwnerDrawCellEventArgs e);

    public class CellStyle
    {
        internal CellStyle(string name) { Name = name; }
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        internal bool alignSet; TextAlignEnum align;
        public TextAlignEnum TextAlign { get => align; set { align = value; alignSet = true; } }
        public string Format { get; set; }
        public Type DataType { get; set; }
        public string ComboList { get; set; }
        public string EditMask { get; set; }
        public IDictionary DataMap { get; set; }
        public Control Editor { get; set; }
        public bool WordWrap { get; set; }
        public Image BackgroundImage { get; set; }
        public ImageAlignEnum ImageAlign { get; set; }
        public TextEffectEnum TextEffect { get; set; }
        public TextAlignEnum TextAlignFixed { get; set; }
        public CellBorder Border { get; } = new CellBorder();
        public System.Drawing.Printing.Margins Margins { get; set; }
        /// <summary>
        /// In this stub only the style's name is returned, whereas ComponentOne's BuildString
        /// returns a string that lists the style's element settings.
        /// </summary>
        public string BuildString() => Name;
        /// <summary>
        /// In this stub only the colours, font, alignment and format are reset, and DataType,
        /// ComboList, EditMask, DataMap, Editor and the rest are kept. ComponentOne's Clear resets
        /// every element of the style.
        /// </summary>
        public void Clear() { BackColor = ForeColor = Color.Empty; Font = null; alignSet = false; Format = null; }
        internal void MergeFrom(CellStyle s)
        {
            if (s == null) return;
            if (BackColor.IsEmpty) BackColor = s.BackColor;
            if (ForeColor.IsEmpty) ForeColor = s.ForeColor;
            if (Font == null) Font = s.Font;
            if (!alignSet && s.alignSet) TextAlign = s.TextAlign;
            if (Format == null) Format = s.Format;
        }
    }
    public class CellBorder { public BorderStyleEnum Style { get; set; } public Color Color { get; set; } public int Width { get; set; } public BorderDirEnum Direction { get; set; } }
    public enum BorderDirEnum { Both, Horizontal, Vertical }

    public class CellStyleCollection : IEnumerable
    {
        readonly Dictionary<string, CellStyle> map = new Dictionary<string, CellStyle>(StringComparer.OrdinalIgnoreCase);
        internal CellStyleCollection() { foreach (var n in Enum.GetNames(typeof(CellStyleEnum))) map[n] = new CellStyle(n); }
        public CellStyle this[string name] => map.TryGetValue(name, out var s) ? s : null;
        public CellStyle this[CellStyleEnum e] => map[e.ToString()];
        public CellStyle Add(string name) { if (!map.TryGetValue(name, out var s)) map[name] = s = new CellStyle(name); return s; }
        public CellStyle Add(string name, CellStyle basedOn) { var s = Add(name); s.MergeFrom(basedOn); return s; }
        public CellStyle Add(string name, string basedOn) => Add(name, this[basedOn]);
        public bool Contains(string name) => map.ContainsKey(name);
        public void Remove(string name) => map.Remove(name);
        public int Count => map.Count;
        public IEnumerator GetEnumerator() => map.Values.GetEnumerator();
        public CellStyle Normal => map["Normal"];
        public CellStyle Alternate => map["Alternate"];
        public CellStyle Fixed => map["Fixed"];
        public CellStyle Highlight => map["Highlight"];
        public CellStyle Focus => map["Focus"];
        public CellStyle Editor => map["Editor"];
        public CellStyle Search => map["Search"];
        public CellStyle Frozen => map["Frozen"];
        public CellStyle NewRow => map["NewRow"];
        public CellStyle EmptyArea => map["EmptyArea"];
        public CellStyle GrandTotal => map["GrandTotal"];
        public CellStyle Subtotal0 => map["Subtotal0"];
        public CellStyle Subtotal1 => map["Subtotal1"];
        public CellStyle Subtotal2 => map["Subtotal2"];
        public CellStyle Subtotal3 => map["Subtotal3"];
        public CellStyle Subtotal4 => map["Subtotal4"];
        public CellStyle Subtotal5 => map["Subtotal5"];
    }

    // A rectangular block of cells; r1/c1 is the anchor (cursor), r2/c2 the other corner.
    public struct CellRange
    {
        internal C1FlexGridBase grid;
        public int r1, c1, r2, c2;
        internal CellRange(C1FlexGridBase g, int ra, int ca, int rb, int cb) { grid = g; r1 = ra; c1 = ca; r2 = rb; c2 = cb; }
        public int TopRow => Math.Min(r1, r2);
        public int BottomRow => Math.Max(r1, r2);
        public int LeftCol => Math.Min(c1, c2);
        public int RightCol => Math.Max(c1, c2);
        public bool IsValid => grid != null && r1 >= 0 && c1 >= 0 && r2 >= 0 && c2 >= 0 && BottomRow < grid.Rows.Count && RightCol < grid.Cols.Count;
        public bool IsSingleCell => r1 == r2 && c1 == c2;
        public bool Contains(int row, int col) => row >= TopRow && row <= BottomRow && col >= LeftCol && col <= RightCol;
        public bool ContainsRow(int row) => row >= TopRow && row <= BottomRow;
        public bool ContainsCol(int col) => col >= LeftCol && col <= RightCol;
        public void Normalize() { var t = TopRow; var b = BottomRow; var l = LeftCol; var r = RightCol; r1 = t; r2 = b; c1 = l; c2 = r; }
        IEnumerable<Tuple<int, int>> Cells() { for (int r = TopRow; r <= BottomRow; r++) for (int c = LeftCol; c <= RightCol; c++) yield return Tuple.Create(r, c); }
        public object Data
        {
            get => IsValid ? grid[r1, c1] : null;
            set { foreach (var t in Cells()) grid.SetData(t.Item1, t.Item2, value); }
        }
        public string DataDisplay => IsValid ? grid.GetDataDisplay(r1, c1) : "";
        public CellStyle Style
        {
            get => IsValid ? grid.GetCellStyle(r1, c1) : null;
            set { foreach (var t in Cells()) grid.SetCellStyle(t.Item1, t.Item2, value); }
        }
        public CellStyle StyleNew { get { var s = new CellStyle(""); s.MergeFrom(Style); Style = s; return s; } }
        public CellStyle StyleDisplay => IsValid ? grid.ResolveStyle(r1, c1) : null;
        public object UserData { get => IsValid ? grid.GetUserData(r1, c1) : null; set { foreach (var t in Cells()) grid.SetUserData(t.Item1, t.Item2, value); } }
        public CheckEnum Checkbox { get => IsValid ? grid.GetCellCheck(r1, c1) : CheckEnum.None; set { foreach (var t in Cells()) grid.SetCellCheck(t.Item1, t.Item2, value); } }
        public Image Image { get => IsValid ? grid.GetCellImage(r1, c1) : null; set { foreach (var t in Cells()) grid.SetCellImage(t.Item1, t.Item2, value); } }
        public string Clip
        {
            get { var sb = new StringBuilder(); for (int r = TopRow; r <= BottomRow; r++) { if (r > TopRow) sb.Append('\n'); for (int c = LeftCol; c <= RightCol; c++) { if (c > LeftCol) sb.Append('\t'); sb.Append(grid.GetDataDisplay(r, c)); } } return sb.ToString(); }
            set { var lines = (value ?? "").Replace("\r", "").Split('\n'); for (int i = 0; i < lines.Length && TopRow + i < grid.Rows.Count; i++) { var f = lines[i].Split('\t'); for (int j = 0; j < f.Length && LeftCol + j < grid.Cols.Count; j++) grid.SetData(TopRow + i, LeftCol + j, f[j]); } }
        }
        public void Clear(ClearFlags f) { foreach (var t in Cells()) grid.ClearCell(t.Item1, t.Item2, f); }
    }

    public class Node
    {
        internal Row row;
        internal Node(Row r) { row = r; }
        public Row Row => row;
        public int Level { get => row.level; set { row.level = value; row.grid?.Changed(); } }
        public object Data { get => row.grid[row.Index, Math.Max(0, row.grid.Tree.Column)]; set => row.grid[row.Index, Math.Max(0, row.grid.Tree.Column)] = value; }
        public object Key { get => row.UserData; set => row.UserData = value; }
        public bool Collapsed { get => row.collapsed; set { row.collapsed = value; row.grid?.ApplyOutline(); } }
        public bool Expanded { get => !Collapsed; set => Collapsed = !value; }
        public Node Parent
        {
            get { var g = row.grid; for (int i = row.Index - 1; i >= 0; i--) if (g.Rows[i].IsNode && g.Rows[i].level < row.level) return g.Rows[i].Node; return null; }
        }
        public int Children { get { var g = row.grid; int n = 0; for (int i = row.Index + 1; i < g.Rows.Count && !(g.Rows[i].IsNode && g.Rows[i].level <= row.level); i++) if (!g.Rows[i].IsNode || g.Rows[i].level == row.level + 1) n++; return n; } }
        public CellRange GetCellRange() { var g = row.grid; int e = row.Index; while (e + 1 < g.Rows.Count && !(g.Rows[e + 1].IsNode && g.Rows[e + 1].level <= row.level)) e++; return g.GetCellRange(row.Index, 0, e, g.Cols.Count - 1); }
    }

    public class RowCol
    {
        internal C1FlexGridBase grid; internal int index = -1;
        internal CellStyle style;
        public int Index => index;
        public int SafeIndex => index;
        public object UserData { get; set; }
        public bool Selected { get; set; }
        public CellStyle Style { get => style; set { style = value; grid?.Invalidate(); } }
        public CellStyle StyleNew { get { if (style == null) style = new CellStyle(""); return style; } }
        public CellStyle StyleDisplay { get { var s = new CellStyle(""); s.MergeFrom(style); s.MergeFrom(grid?.Styles.Normal); return s; } }
        public bool AllowEditing { get; set; } = true;
        public bool AllowDragging { get; set; } = true;
        public bool AllowMerging { get; set; }
        public bool AllowResizing { get; set; } = true;
        public string Format { get => StyleNew.Format; set => StyleNew.Format = value; }
        public TextAlignEnum TextAlign { get => StyleNew.TextAlign; set => StyleNew.TextAlign = value; }
        public string ComboList { get; set; }
        public string EditMask { get; set; }
        public IDictionary DataMap { get; set; }
        public Control Editor { get; set; }
        public Type DataType { get; set; }
        public ImageAlignEnum ImageAlign { get; set; }
        public IDictionary ImageMap { get; set; }
        public bool ImageAndText { get; set; }
    }

    public class Row : RowCol
    {
        internal readonly Dictionary<Column, object> data = new Dictionary<Column, object>();
        internal Dictionary<Column, CellStyle> styles;
        internal Dictionary<Column, CheckEnum> checks;
        internal Dictionary<Column, object> userData;
        internal Dictionary<Column, Image> images;
        internal DataRowView drv;
        internal bool isNode, visible = true, collapsed, outlineHidden; internal int level, height = -1;
        public object DataSource => drv;
        public int DataIndex => drv == null || grid?.view == null ? -1 : grid.view.Table.Rows.IndexOf(drv.Row);
        public bool Visible { get => visible; set { visible = value; grid?.Changed(); } }
        internal bool filterHidden;
        public bool IsVisible => visible && !outlineHidden && !filterHidden;
        public int Height { get => height; set { height = value; grid?.Changed(); } }
        public int HeightDisplay { get { var rs = grid.Rows; int h = height < 0 ? rs.DefaultSize : height; if (rs.MinSize > 0) h = Math.Max(h, rs.MinSize); if (rs.MaxSize > 0) h = Math.Min(h, rs.MaxSize); return h; } }
        public int Top => grid.RowTop(index);
        public int Bottom => Top + HeightDisplay;
        public bool IsNode { get => isNode; set { isNode = value; grid?.Changed(); } }
        /// <summary>
        /// Always false in this stub. In ComponentOne a row gives true here when it is the template
        /// row for adding new items.
        /// </summary>
        public bool IsNew => false;
        public Node Node => new Node(this);
        public object this[int col] { get => grid[index, col]; set => grid[index, col] = value; }
        public object this[string col] { get => grid[index, col]; set => grid[index, col] = value; }
        public void Clear(ClearFlags f) { for (int c = 0; c < grid.Cols.Count; c++) grid.ClearCell(index, c, f); }
        public void Move(int to) => grid.Rows.Move(index, to);
    }

    public class Column : RowCol
    {
        internal string name; internal int width = -1; internal bool visible = true; internal string caption;
        public string Name { get => name; set => name = value; }
        public string Caption
        {
            get => grid != null && grid.Rows.Fixed > 0 && grid.Rows.Count > 0 && index >= 0 ? Convert.ToString(grid[0, index]) : caption;
            set { caption = value; if (grid != null && grid.Rows.Fixed > 0 && grid.Rows.Count > 0 && index >= 0) grid[0, index] = value; }
        }
        public int Width { get => width; set { width = value; grid?.Changed(); } }
        public int WidthDisplay { get => width < 0 ? grid.Cols.DefaultSize : width; set => Width = value; }
        public int Left => grid.ColLeft(index);
        public int Right => Left + WidthDisplay;
        public bool Visible { get => visible; set { visible = value; grid?.Changed(); } }
        public bool IsVisible => visible;
        public bool AllowSorting { get; set; } = true;
        public bool AllowFiltering { get; set; } = true;
        public SortFlags Sort { get; set; }
        public TextAlignEnum TextAlignFixed { get; set; }
        public CellStyle StyleFixed { get; set; }
        public CellStyle StyleFixedNew { get { if (StyleFixed == null) StyleFixed = new CellStyle(""); return StyleFixed; } }
        public object this[int row] { get => grid[row, index]; set => grid[row, index] = value; }
        public void Move(int to) => grid.Cols.Move(index, to);
        object filter;
        public object Filter { get => filter ?? (filter = new ColumnFilter()); set => filter = value; }
        public object ActiveFilter => Filter;
        public override string ToString() => name;
    }

    public class RowColCollection<T> : IEnumerable<T> where T : RowCol, new()
    {
        internal readonly List<T> list = new List<T>();
        internal readonly C1FlexGridBase grid;
        internal int fixedCount, frozen;
        internal RowColCollection(C1FlexGridBase g, int f) { grid = g; fixedCount = f; }
        public int Count
        {
            get => list.Count;
            set { value = Math.Max(0, value); while (list.Count > value) RemoveAt(list.Count - 1, true); while (list.Count < value) InsertAt(list.Count, new T(), false); grid.CursorToData(); grid.Changed(); }
        }
        public int Fixed { get => fixedCount; set { fixedCount = value; if (Count < value) Count = value; grid.Changed(); } }
        public int Frozen { get => frozen; set { frozen = value; grid.Changed(); } }
        public int DefaultSize { get; set; } = typeof(T) == typeof(Row) ? 20 : 75;
        public int MinSize { get; set; }
        public int MaxSize { get; set; }
        public T this[int i] => list[i];
        public T Add() => Insert(list.Count);
        public T Insert(int i) { var t = InsertAt(i, new T(), true); grid.Changed(); return t; }
        public void Remove(int i) { RemoveAt(i, true); grid.Changed(); }
        public void Remove(T item) => Remove(item.index);
        public void RemoveRange(int i, int count) { for (int k = 0; k < count; k++) RemoveAt(i, true); grid.Changed(); }
        public void InsertRange(int i, int count) { for (int k = 0; k < count; k++) InsertAt(i, new T(), true); grid.Changed(); }
        public void Move(int from, int to) { var t = list[from]; list.RemoveAt(from); list.Insert(to, t); Renumber(Math.Min(from, to)); grid.Changed(); }
        public int IndexOf(T t) => t.index;
        public bool Contains(T t) => list.Contains(t);
        internal T InsertAt(int i, T t, bool notify)
        {
            t.grid = grid; list.Insert(i, t); Renumber(i);
            if (notify) grid.StructureChanged(t, true);
            return t;
        }
        internal void RemoveAt(int i, bool notify)
        {
            var t = list[i]; list.RemoveAt(i); Renumber(i); t.index = -1;
            if (notify) grid.StructureChanged(t, false);
        }
        internal void Renumber(int from) { for (int k = from; k < list.Count; k++) list[k].index = k; }
        internal void Reset(IEnumerable<T> items) { list.Clear(); foreach (var t in items) { t.grid = grid; list.Add(t); } Renumber(0); }
        public IEnumerator<T> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class RowCollection : RowColCollection<Row>
    {
        internal RowCollection(C1FlexGridBase g) : base(g, 1) { }
        public Row AddNode(int level) { var r = Add(); r.isNode = true; r.level = level; return r; }
        public Row InsertNode(int index, int level) { var r = Insert(index); r.isNode = true; r.level = level; return r; }
        public CellRange Selected => grid.Selection;
    }

    public class ColumnCollection : RowColCollection<Column>
    {
        internal ColumnCollection(C1FlexGridBase g) : base(g, 1) { }
        public Column this[string name] => list.FirstOrDefault(c => string.Equals(c.name, name, StringComparison.OrdinalIgnoreCase));
        public bool Contains(string name) => this[name] != null;
        public int IndexOf(string name) => this[name]?.index ?? -1;
        public Column Add(string name) { var c = Add(); c.name = name; return c; }
    }

    public class GridTree
    {
        internal C1FlexGridBase grid;
        public int Column { get; set; } = -1;
        public int Indent { get; set; } = 15;
        public TreeStyleFlags Style { get; set; }
        public System.Drawing.Drawing2D.DashStyle LineStyle { get; set; }
        public Color LineColor { get; set; }
        public Image NodeImageExpanded { get; set; }
        public Image NodeImageCollapsed { get; set; }
        public int MaximumLevel => grid.Rows.Where(r => r.isNode).Select(r => r.level).DefaultIfEmpty(-1).Max();
        public void Show(int level) { foreach (var r in grid.Rows) if (r.isNode) r.collapsed = r.level >= level; grid.ApplyOutline(); }
    }

    /// <summary>
    /// In this stub a column filter holds only a condition filter. ComponentOne's column filter
    /// also has a value filter that shows or hides rows by chosen values.
    /// </summary>
    public class ColumnFilter
    {
        public ConditionFilter ConditionFilter { get; private set; } = new ConditionFilter();
        public void Reset() => ConditionFilter.Clear();
        public void Apply(ConditionFilter f) => ConditionFilter = f;
        public bool IsActive => ConditionFilter.IsActive;
    }
    public class ConditionFilter
    {
        public Condition Condition1 { get; } = new Condition();
        public Condition Condition2 { get; } = new Condition();
        public bool AndConditions { get; set; }
        public void Clear() { Condition1.Operator = Condition2.Operator = ConditionOperator.None; }
        public bool IsActive => Condition1.Operator != ConditionOperator.None;
        internal bool Test(C1FlexGridBase g, object v)
        {
            bool a = Condition1.Test(g, v);
            if (Condition2.Operator == ConditionOperator.None) return a;
            return AndConditions ? a && Condition2.Test(g, v) : a || Condition2.Test(g, v);
        }
    }
    public class Condition
    {
        public ConditionOperator Operator { get; set; }
        public object Parameter { get; set; }
        internal bool Test(C1FlexGridBase g, object v)
        {
            var s = Convert.ToString(v); var p = Convert.ToString(Parameter);
            switch (Operator)
            {
                case ConditionOperator.Contains: return s.IndexOf(p, StringComparison.CurrentCultureIgnoreCase) >= 0;
                case ConditionOperator.BeginsWith: return s.StartsWith(p, StringComparison.CurrentCultureIgnoreCase);
                case ConditionOperator.EndsWith: return s.EndsWith(p, StringComparison.CurrentCultureIgnoreCase);
            }
            object pv = Parameter;
            if (v != null && !(v is string) && !(v is DBNull) && Parameter is string ps) { try { pv = C1FlexGridBase.Coerce(ps, v.GetType()); } catch (Exception) { } }
            int k = g.CompareValues(v, pv);
            switch (Operator)
            {
                case ConditionOperator.Equals: return k == 0;
                case ConditionOperator.NotEquals: return k != 0;
                case ConditionOperator.GreaterThan: return k > 0;
                case ConditionOperator.GreaterThanOrEqualTo: return k >= 0;
                case ConditionOperator.LessThan: return k < 0;
                case ConditionOperator.LessThanOrEqualTo: return k <= 0;
            }
            return true;
        }
    }
    public class PrintDocumentGridSettings { public System.Drawing.Printing.PrintDocument PrintDocument { get; } = new System.Drawing.Printing.PrintDocument(); public string Header { get; set; } public string Footer { get; set; } }
}
