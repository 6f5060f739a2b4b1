// Stand-in for ComponentOne C1.Win.C1FlexGrid.Classic: the VB6-style grid (integer Rows/Cols, TextMatrix, Cell(...)) over the drawn grid.
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid.Classic
{
    public enum EditableSettings { flexEDNone = 0, flexEDKbd = 1, flexEDKbdMouse = 2 }
    public enum ExplorerBarSettings { flexExNone = 0, None = 0, flexExSort = 1, Sort = 1, flexExMove = 2, Move = 2, flexExSortAndMove = 3, SortAndMove = 3, Sizing = 4, flexExSortShow = 5, SortShow = 5, flexExSortShowAndMove = 7, SortShowAndMove = 7, flexExMoveRows = 8 }
    public enum RedrawSettings { flexRDNone = 0, None = 0, False = 0, flexRDDirect = 1, Direct = 1, flexRDBuffered = 2, Buffered = 2, True = 2 }
    public enum SelModeSettings { flexSelectionFree = 0, Free = 0, flexSelectionByRow = 1, ByRow = 1, flexSelectionByColumn = 2, ByColumn = 2, flexSelectionListBox = 3, ListBox = 3 }
    public enum MergeSettings { flexMergeNever = 0, Never = 0, flexMergeFree = 1, Free = 1, flexMergeRestrictRows = 2, RestrictRows = 2, flexMergeRestrictColumns = 3, RestrictColumns = 3, flexMergeRestrictAll = 4, RestrictAll = 4, flexMergeFixedOnly = 5, FixedOnly = 5, flexMergeSpill = 6, Spill = 6, flexMergeOutline = 7, Outline = 7 }
    public enum SortSettings { flexSortNone = 0, flexSortGenericAscending = 1, flexSortGenericDescending = 2, flexSortNumericAscending = 3, flexSortNumericDescending = 4, flexSortStringNoCaseAscending = 5, flexSortStringNoCaseDescending = 6, flexSortStringAscending = 7, flexSortStringDescending = 8, flexSortCustom = 9, flexSortUseColSort = 10 }
    public enum CellCheckedSettings { flexNoCheckbox = 0, flexChecked = 1, flexUnchecked = 2, flexTSChecked = 3, flexTSUnchecked = 4, flexTSGrayed = 5 }
    public enum TabBehaviorSettings { flexTabControls = 0, flexTabCells = 1 }
    public enum OutlineBarSettings { flexOutlineBarNone = 0, flexOutlineBarComplete = 1, flexOutlineBarSimple = 2, flexOutlineBarSymbolsOnly = 3, flexOutlineBarCompleteLeaf = 4, flexOutlineBarSimpleLeaf = 5, flexOutlineBarSymbolsOnlyLeaf = 6 }
    public enum GridStyleSettings { flexGridNone = 0, flexGridFlat = 1, flexGridInset = 2, flexGridRaised = 3, flexGridFlatHorz = 4, flexGridInsetHorz = 5, flexGridRaisedHorz = 6, flexGridSkipHorz = 7, flexGridFlatVert = 8, flexGridInsetVert = 9, flexGridRaisedVert = 10, flexGridSkipVert = 11, flexGridExplorer = 12, flexGridExcel = 13 }
    public enum TextStyleSettings { flexTextFlat = 0, flexTextRaised = 1, flexTextInset = 2, flexTextRaisedLight = 3, flexTextInsetLight = 4 }
    public enum EllipsisSettings { flexNoEllipsis = 0, flexEllipsisEnd = 1, flexEllipsisPath = 2 }
    public enum ClearWhereSettings { flexClearEverywhere = 0, flexClearScrollable = 1, flexClearSelection = 2 }
    public enum ClearWhatSettings { flexClearEverything = 0, flexClearText = 1, flexClearFormatting = 2, flexClearData = 3 }
    public enum AutoSizeSettings { flexAutoSizeColWidth = 0, ColWidth = 0, flexAutoSizeRowHeight = 1, RowHeight = 1 }
    public enum AlignmentSettings { flexAlignLeftTop = 0, flexAlignLeftCenter = 1, flexAlignLeftBottom = 2, flexAlignCenterTop = 3, flexAlignCenterCenter = 4, flexAlignCenterBottom = 5, flexAlignRightTop = 6, flexAlignRightCenter = 7, flexAlignRightBottom = 8, flexAlignGeneral = 9 }
    public enum CellPropertySettings
    {
        flexcpText = 0, flexcpTextStyle, flexcpAlignment, flexcpPicture, flexcpPictureAlignment, flexcpChecked, flexcpBackColor, flexcpForeColor,
        flexcpFloodPercent, flexcpFloodColor, flexcpFont, flexcpFontName, flexcpFontSize, flexcpFontBold, flexcpFontItalic, flexcpFontUnderline,
        flexcpFontStrikethru, flexcpFontWidth, flexcpValue, flexcpTextDisplay, flexcpData, flexcpCustomFormat, flexcpLeft, flexcpTop, flexcpWidth, flexcpHeight, flexcpSort
    }

    public class Indexed<T>
    {
        readonly Func<int, T> get; readonly Action<int, T> set;
        internal Indexed(Func<int, T> g, Action<int, T> s) { get = g; set = s; }
        public T this[int i] { get => get(i); set => set(i, value); }
    }
    public class Indexed2<T>
    {
        readonly Func<int, int, T> get; readonly Action<int, int, T> set;
        internal Indexed2(Func<int, int, T> g, Action<int, int, T> s) { get = g; set = s; }
        public T this[int r, int c] { get => get(r, c); set => set(r, c, value); }
    }
    public class CellIndexer
    {
        readonly C1FlexGridClassic g;
        internal CellIndexer(C1FlexGridClassic grid) { g = grid; }
        public object this[CellPropertySettings s, int r1 = -1, int c1 = -1, int r2 = -1, int c2 = -1]
        {
            get => g.get_Cell(s, r1, c1, r2, c2);
            set => g.set_Cell(s, r1, c1, r2, c2, value);
        }
    }

    public class C1FlexGridClassic : C1FlexGrid
    {
        RowCollection R => base.Rows;
        ColumnCollection C => base.Cols;
        public C1FlexGridClassic()
        {
            AllowSorting = AllowSortingEnum.None;
            TextMatrix = new Indexed2<string>(get_TextMatrix, set_TextMatrix);
            ValueMatrix = new Indexed2<double>(get_ValueMatrix, (r, c, v) => SetData(r, c, v));
            Cell = new CellIndexer(this);
            ColHidden = new Indexed<bool>(get_ColHidden, set_ColHidden);
            RowHidden = new Indexed<bool>(get_RowHidden, set_RowHidden);
            ColWidth = new Indexed<int>(c => C[c].WidthDisplay, (c, v) => C[c].Width = v);
            RowHeight = new Indexed<int>(r => R[r].HeightDisplay, (r, v) => R[r].Height = v);
            ColAlignment = new Indexed<AlignmentSettings>(c => C[c].style != null && C[c].style.alignSet ? (AlignmentSettings)(int)C[c].TextAlign : AlignmentSettings.flexAlignGeneral,
                (c, v) => C[c].TextAlign = v == AlignmentSettings.flexAlignGeneral ? TextAlignEnum.GeneralCenter : (TextAlignEnum)(int)v);
            ColKey = new Indexed<string>(get_ColKey, (c, v) => C[c].Name = v);
            ColDataType = new Indexed<Type>(get_ColDataType, (c, v) => C[c].DataType = v);
            ColFormat = new Indexed<string>(c => C[c].Format, (c, v) => C[c].Format = v);
            ColComboList = new Indexed<string>(get_ColComboList, set_ColComboList);
            ColEditMask = new Indexed<string>(c => C[c].EditMask, (c, v) => C[c].EditMask = v);
            ColSort = new Indexed<SortSettings>(c => colSort(c), (c, v) => C[c].Sort = v == SortSettings.flexSortNone ? SortFlags.None : ((int)v % 2 == 0 ? SortFlags.Descending : SortFlags.Ascending));
            ColData = new Indexed<object>(c => C[c].UserData, (c, v) => C[c].UserData = v);
            RowData = new Indexed<object>(r => R[r].UserData, set_RowData);
            MergeCol = new Indexed<bool>(c => C[c].AllowMerging, set_MergeCol);
            MergeRow = new Indexed<bool>(r => R[r].AllowMerging, (r, v) => R[r].AllowMerging = v);
            IsSubtotal = new Indexed<bool>(get_IsSubtotal, (r, v) => R[r].IsNode = v);
            IsCollapsed = new Indexed<bool>(get_IsCollapsed, (r, v) => R[r].Node.Collapsed = v);
            IsSelected = new Indexed<bool>(get_IsSelected, (r, v) => { R[r].Selected = v; Invalidate(); });
            RowIsVisible = new Indexed<bool>(get_RowIsVisible, (r, v) => { });
            RowOutlineLevel = new Indexed<int>(r => R[r].level, (r, v) => R[r].Node.Level = v);
        }
        SortSettings colSort(int c) => C[c].Sort == SortFlags.Descending ? SortSettings.flexSortGenericDescending : C[c].Sort == SortFlags.Ascending ? SortSettings.flexSortGenericAscending : SortSettings.flexSortNone;

        public new int Rows { get => R.Count; set => R.Count = value; }
        public new int Cols { get => C.Count; set => C.Count = value; }
        public int FixedRows { get => R.Fixed; set => R.Fixed = value; }
        public int FixedCols { get => C.Fixed; set => C.Fixed = value; }
        public int FrozenRows { get => R.Frozen; set => R.Frozen = value; }
        public int FrozenCols { get => C.Frozen; set => C.Frozen = value; }
        public RowCollection RowCollection => R;
        public ColumnCollection ColumnCollection => C;

        public Indexed2<string> TextMatrix { get; }
        public Indexed2<double> ValueMatrix { get; }
        public CellIndexer Cell { get; }
        public Indexed<bool> ColHidden { get; }
        public Indexed<bool> RowHidden { get; }
        public Indexed<int> ColWidth { get; }
        public Indexed<int> RowHeight { get; }
        public Indexed<AlignmentSettings> ColAlignment { get; }
        public Indexed<string> ColKey { get; }
        public Indexed<Type> ColDataType { get; }
        public Indexed<string> ColFormat { get; }
        public Indexed<string> ColComboList { get; }
        public Indexed<string> ColEditMask { get; }
        public Indexed<SortSettings> ColSort { get; }
        public Indexed<object> ColData { get; }
        public Indexed<object> RowData { get; }
        public Indexed<bool> MergeCol { get; }
        public Indexed<bool> MergeRow { get; }
        public Indexed<bool> IsSubtotal { get; }
        public Indexed<bool> IsCollapsed { get; }
        public Indexed<bool> IsSelected { get; }
        public Indexed<bool> RowIsVisible { get; }
        public Indexed<int> RowOutlineLevel { get; }

        public string get_TextMatrix(int r, int c) => GetDataDisplay(r, c);
        // TextMatrix is text: an enum (a CheckState) given by VB arrives as its number, as VB's conversion to String gives it.
        // A write from another thread (a BackgroundWorker's DoWork) goes through the grid's own thread, which paints the same cells.
        public void set_TextMatrix(int r, int c, object v) { if (InvokeRequired && IsHandleCreated) { Invoke((Action)(() => set_TextMatrix(r, c, v))); return; } if (v is Enum) v = Convert.ToInt64(v).ToString(); if (!SetData(r, c, v, true)) SetData(r, c, v, false); }
        public double get_ValueMatrix(int r, int c)
        {
            var v = GetData(r, c);
            if (v == null || v is DBNull) return 0;
            if (v is bool b) return b ? -1 : 0;
            if (v is IConvertible && !(v is string) && !(v is DateTime)) return Convert.ToDouble(v);
            return double.TryParse(Convert.ToString(v).Replace(",", ""), out var d) ? d : 0;
        }
        public bool get_ColHidden(int c) => !C[c].Visible;
        public void set_ColHidden(int c, bool v) { if (c < 0) { foreach (var x in C) x.Visible = !v; } else C[c].Visible = !v; }
        public bool get_RowHidden(int r) => !R[r].Visible;
        public void set_RowHidden(int r, bool v) { if (r < 0) { foreach (var x in R) x.Visible = !v; } else R[r].Visible = !v; }
        public string get_ColKey(int c) => C[c].Name;
        public Type get_ColDataType(int c) => C[c].DataType ?? typeof(string);
        public string get_ColComboList(int c) => C[c].ComboList;
        public void set_ColComboList(int c, string v) => C[c].ComboList = v;
        public void set_RowData(int r, object v) => R[r].UserData = v;
        public void set_MergeCol(int c, bool v) { if (c < 0) { foreach (var x in C) x.AllowMerging = v; } else C[c].AllowMerging = v; }
        public bool get_IsSubtotal(int r) => R[r].IsNode;
        public bool get_IsCollapsed(int r) => R[r].collapsed;
        public bool get_IsSelected(int r) => R[r].Selected || (r >= Math.Min(Row, RowSel) && r <= Math.Max(Row, RowSel) && Row >= 0);
        public bool get_RowIsVisible(int r) { var b = BottomRow; return R[r].IsVisible && (r < R.Fixed || (r >= TopRow && r <= b)); }
        public int ColIndex(string key) => C.IndexOf(key);
        public void set_IsCollapsed(int r, bool v) => IsCollapsed[r] = v;
        public void set_IsSubtotal(int r, bool v) => IsSubtotal[r] = v;
        public void set_IsSelected(int r, bool v) => IsSelected[r] = v;
        public int get_RowOutlineLevel(int r) => RowOutlineLevel[r];
        public void set_RowOutlineLevel(int r, int v) => RowOutlineLevel[r] = v;
        public int get_ColWidth(int c) => ColWidth[c];
        public void set_ColWidth(int c, int v) => ColWidth[c] = v;
        public int get_RowHeight(int r) => RowHeight[r];
        public void set_RowHeight(int r, int v) => RowHeight[r] = v;
        public AlignmentSettings get_ColAlignment(int c) => ColAlignment[c];
        public void set_ColAlignment(int c, AlignmentSettings v) => ColAlignment[c] = v;
        public void set_ColKey(int c, string v) => ColKey[c] = v;
        public void set_ColDataType(int c, Type v) => ColDataType[c] = v;
        public string get_ColFormat(int c) => ColFormat[c];
        public void set_ColFormat(int c, string v) => ColFormat[c] = v;
        public object get_RowData(int r) => RowData[r];
        public object get_ColData(int c) => ColData[c];
        public void set_ColData(int c, object v) => ColData[c] = v;
        public bool get_MergeCol(int c) => MergeCol[c];
        public SortSettings get_ColSort(int c) => ColSort[c];
        public void set_ColSort(int c, SortSettings v) => ColSort[c] = v;
        public string get_ColEditMask(int c) => ColEditMask[c];
        public void set_ColEditMask(int c, string v) => ColEditMask[c] = v;
        public void SetCell(CellPropertySettings s, int r1, int c1, int r2, int c2, object v) => set_Cell(s, r1, c1, r2, c2, v);
        public object GetCell(CellPropertySettings s, int r1, int c1, int r2 = -1, int c2 = -1) => get_Cell(s, r1, c1, r2, c2);
        public int RowHeightMin { get => R.MinSize; set => R.MinSize = value; }
        public int RowHeightMax { get => R.MaxSize; set => R.MaxSize = value; }
        public int get_ColIndex(string key) => C.IndexOf(key);

        /// <summary>
        /// Properties missing from the switch, such as flexcpFontName, flexcpFontSize or
        /// flexcpFloodPercent, come back as null here instead of the cell's setting, and r2 and c2
        /// are ignored.
        /// </summary>
        public object get_Cell(CellPropertySettings s, int r1 = -1, int c1 = -1, int r2 = -1, int c2 = -1)
        {
            if (r1 < 0) r1 = Row; if (c1 < 0) c1 = Col;
            var st = GetCellStyle(r1, c1);
            switch (s)
            {
                case CellPropertySettings.flexcpText: case CellPropertySettings.flexcpTextDisplay: return GetDataDisplay(r1, c1);
                case CellPropertySettings.flexcpValue: return get_ValueMatrix(r1, c1);
                case CellPropertySettings.flexcpData: return GetData(r1, c1);
                case CellPropertySettings.flexcpChecked: return (CellCheckedSettings)(int)GetCellCheck(r1, c1);
                case CellPropertySettings.flexcpPicture: return GetCellImage(r1, c1);
                case CellPropertySettings.flexcpBackColor: return ResolveStyle(r1, c1).BackColor;
                case CellPropertySettings.flexcpForeColor: return ResolveStyle(r1, c1).ForeColor;
                case CellPropertySettings.flexcpFont: return ResolveStyle(r1, c1).Font;
                case CellPropertySettings.flexcpFontBold: return ResolveStyle(r1, c1).Font.Bold;
                case CellPropertySettings.flexcpFontStrikethru: return ResolveStyle(r1, c1).Font.Strikeout;
                case CellPropertySettings.flexcpAlignment: return st != null && st.alignSet ? (AlignmentSettings)(int)st.TextAlign : AlignmentSettings.flexAlignGeneral;
                case CellPropertySettings.flexcpCustomFormat: return st?.Format;
            }
            return null;
        }
        public void set_Cell(CellPropertySettings s, int r1, int c1, object v) => set_Cell(s, r1, c1, r1, c1, v);
        /// <summary>
        /// Properties missing from the switch (font name and size, picture alignment, flood and
        /// others) are dropped without effect here, whereas the classic grid applies them to every
        /// cell in the range.
        /// </summary>
        public void set_Cell(CellPropertySettings s, int r1, int c1, int r2, int c2, object v)
        { if (InvokeRequired && IsHandleCreated) { Invoke((Action)(() => set_Cell(s, r1, c1, r2, c2, v))); return; }
            if (r1 < 0) r1 = Row; if (c1 < 0) c1 = Col; if (r2 < 0) r2 = r1; if (c2 < 0) c2 = c1;
            for (int r = Math.Min(r1, r2); r <= Math.Max(r1, r2); r++)
                for (int c = Math.Min(c1, c2); c <= Math.Max(c1, c2); c++)
                {
                    CellStyle Own() { var st = GetCellStyle(r, c); if (st == null) { st = new CellStyle(""); SetCellStyle(r, c, st); } else if (st.Name != "") { var n = new CellStyle(""); n.MergeFrom(st); SetCellStyle(r, c, st = n); } return st; }
                    switch (s)
                    {
                        case CellPropertySettings.flexcpText: case CellPropertySettings.flexcpTextDisplay: case CellPropertySettings.flexcpValue: set_TextMatrix(r, c, v); break;
                        case CellPropertySettings.flexcpData: SetData(r, c, v, false); break;
                        case CellPropertySettings.flexcpChecked: SetCellCheck(r, c, (CheckEnum)Convert.ToInt32(v)); break;
                        case CellPropertySettings.flexcpPicture: SetCellImage(r, c, v as Image); break;
                        case CellPropertySettings.flexcpBackColor: Own().BackColor = ToColor(v); break;
                        case CellPropertySettings.flexcpForeColor: Own().ForeColor = ToColor(v); break;
                        case CellPropertySettings.flexcpFont: Own().Font = v as Font; break;
                        case CellPropertySettings.flexcpFontBold: { var st = Own(); var f = st.Font ?? Font; st.Font = new Font(f, Convert.ToBoolean(v) ? f.Style | FontStyle.Bold : f.Style & ~FontStyle.Bold); break; }
                        case CellPropertySettings.flexcpFontStrikethru: { var st = Own(); var f = st.Font ?? Font; st.Font = new Font(f, Convert.ToBoolean(v) ? f.Style | FontStyle.Strikeout : f.Style & ~FontStyle.Strikeout); break; }
                        case CellPropertySettings.flexcpAlignment: { var a = Convert.ToInt32(v); Own().TextAlign = a == (int)AlignmentSettings.flexAlignGeneral ? TextAlignEnum.GeneralCenter : (TextAlignEnum)a; break; }
                        case CellPropertySettings.flexcpCustomFormat: Own().Format = Convert.ToString(v); break;
                    }
                }
            Invalidate();
        }
        static Color ToColor(object v) => v is Color c ? c : v == null ? Color.Empty : ColorTranslator.FromOle(Convert.ToInt32(v));

        // the current cell
        public new string Text { get => Row >= 0 && Col >= 0 ? GetDataDisplay(Row, Col) : ""; set { if (Row >= 0 && Col >= 0) set_TextMatrix(Row, Col, value); } }
        public Color CellBackColor { get => (Color)get_Cell(CellPropertySettings.flexcpBackColor); set => set_Cell(CellPropertySettings.flexcpBackColor, Row, Col, RowSel, ColSel, value); }
        public Color CellForeColor { get => (Color)get_Cell(CellPropertySettings.flexcpForeColor); set => set_Cell(CellPropertySettings.flexcpForeColor, Row, Col, RowSel, ColSel, value); }
        public bool CellFontBold { get => (bool)get_Cell(CellPropertySettings.flexcpFontBold); set => set_Cell(CellPropertySettings.flexcpFontBold, Row, Col, RowSel, ColSel, value); }
        public AlignmentSettings CellAlignment { get => (AlignmentSettings)get_Cell(CellPropertySettings.flexcpAlignment); set => set_Cell(CellPropertySettings.flexcpAlignment, Row, Col, RowSel, ColSel, value); }
        public bool CellFontStrikethru { get => (bool)get_Cell(CellPropertySettings.flexcpFontStrikethru); set => set_Cell(CellPropertySettings.flexcpFontStrikethru, Row, Col, RowSel, ColSel, value); }
        /// <summary>
        /// Stored only: AutoSize below always widens columns, so flexAutoSizeRowHeight does not
        /// make it size row heights as it does in the classic grid.
        /// </summary>
        public AutoSizeSettings AutoSizeMode { get; set; }
        public CellCheckedSettings CellChecked { get => (CellCheckedSettings)get_Cell(CellPropertySettings.flexcpChecked); set => set_Cell(CellPropertySettings.flexcpChecked, Row, Col, RowSel, ColSel, value); }
        public string ComboList { get => cellComboList; set => cellComboList = value; }
        public void EditCell() => StartEditing(Row, Col);

        // behaviour settings
        public EditableSettings Editable { get => AllowEditing ? EditableSettings.flexEDKbdMouse : EditableSettings.flexEDNone; set => AllowEditing = value != 0; }
        ExplorerBarSettings explorer;
        /// <summary>
        /// Only the sort bit takes effect here; the move bits are stored, but no column dragging
        /// follows as it does in the classic grid.
        /// </summary>
        public ExplorerBarSettings ExplorerBar { get => explorer; set { explorer = value; AllowSorting = (value & ExplorerBarSettings.flexExSort) != 0 ? AllowSortingEnum.SingleColumn : AllowSortingEnum.None; } }
        public new SelModeSettings SelectionMode
        {
            get => base.SelectionMode == SelectionModeEnum.ListBox ? SelModeSettings.flexSelectionListBox : base.SelectionMode == SelectionModeEnum.RowRange ? SelModeSettings.flexSelectionByRow : base.SelectionMode == SelectionModeEnum.ColumnRange ? SelModeSettings.flexSelectionByColumn : SelModeSettings.flexSelectionFree;
            set => base.SelectionMode = value == SelModeSettings.flexSelectionByRow ? SelectionModeEnum.RowRange : value == SelModeSettings.flexSelectionByColumn ? SelectionModeEnum.ColumnRange : value == SelModeSettings.flexSelectionListBox ? SelectionModeEnum.ListBox : SelectionModeEnum.CellRange;
        }
        public new RedrawSettings Redraw { get => base.Redraw ? RedrawSettings.flexRDBuffered : RedrawSettings.flexRDNone; set => base.Redraw = value != 0; }
        public MergeSettings MergeCells
        {
            get => merge;
            set { merge = value; AllowMerging = new[] { AllowMergingEnum.None, AllowMergingEnum.Free, AllowMergingEnum.RestrictRows, AllowMergingEnum.RestrictCols, AllowMergingEnum.RestrictAll, AllowMergingEnum.FixedOnly, AllowMergingEnum.Spill, AllowMergingEnum.Nodes }[Math.Max(0, Math.Min(7, (int)value))]; Invalidate(); }
        }
        MergeSettings merge;
        public TabBehaviorSettings TabBehavior { get => KeyActionTab == KeyActionEnum.None ? TabBehaviorSettings.flexTabControls : TabBehaviorSettings.flexTabCells; set => KeyActionTab = value == TabBehaviorSettings.flexTabCells ? KeyActionEnum.MoveAcross : KeyActionEnum.None; }
        /// <summary>
        /// Stored only: node glyphs are drawn whatever this holds, whereas flexOutlineBarNone hides
        /// the outline bar in the classic grid.
        /// </summary>
        public OutlineBarSettings OutlineBar { get; set; }
        public int OutlineCol { get => Tree.Column; set => Tree.Column = value; }
        public void Outline(int level) => Tree.Show(level);
        /// <summary>
        /// GridLines, GridLinesFixed, TextStyle, TextStyleFixed and Ellipsis are stored but never
        /// read by the painting code, which draws plain lines and end ellipses in every case,
        /// unlike the classic grid, which draws the chosen styles.
        /// </summary>
        public GridStyleSettings GridLines { get; set; }
        public GridStyleSettings GridLinesFixed { get; set; }
        public TextStyleSettings TextStyle { get; set; }
        public TextStyleSettings TextStyleFixed { get; set; }
        public EllipsisSettings Ellipsis { get; set; }
        /// <summary>
        /// Stored only here: a click on a fixed cell selects a whole column or row whatever
        /// AllowBigSelection holds, and AllowUserResizing never reaches the base grid's
        /// AllowResizing, so it does not control resizing as in the classic grid.
        /// </summary>
        public bool AllowBigSelection { get; set; } = true;
        public bool AllowSelection { get; set; } = true;
        public bool AllowUserResizing { get; set; }
        public bool ScrollTrack { get; set; }
        /// <summary>
        /// Stored only: cell text is always drawn on a single line here, whereas the classic grid
        /// wraps it when this is true.
        /// </summary>
        public bool WordWrap { get; set; }
        public Color BackColorSel { get => Styles.Highlight.BackColor; set => Styles.Highlight.BackColor = value; }
        public Color ForeColorSel { get => Styles.Highlight.ForeColor; set => Styles.Highlight.ForeColor = value; }
        public Color BackColorFixed { get => Styles.Fixed.BackColor; set => Styles.Fixed.BackColor = value; }
        public Color ForeColorFixed { get => Styles.Fixed.ForeColor; set => Styles.Fixed.ForeColor = value; }
        public Color BackColorBkg { get => Styles.EmptyArea.BackColor; set => Styles.EmptyArea.BackColor = value; }
        /// <summary>
        /// TreeColor, SheetBorder and the node pictures are stored only; the painting code never
        /// uses them.
        /// </summary>
        public Color TreeColor { get; set; }
        public Color SheetBorder { get; set; }
        public Image NodeOpenPicture { get; set; }
        public Image NodeClosedPicture { get; set; }
        /// <summary>
        /// The numeric and string variants fall back to plain ascending or descending on the grid's
        /// generic comparison, which ignores case, so flexSortStringAscending is not case-sensitive
        /// here as it is in the classic grid; flexSortCustom is odd, so it sorts ascending instead
        /// of running a custom comparison.
        /// </summary>
        public new SortSettings Sort
        {
            set
            {
                if (value == SortSettings.flexSortNone || Col < 0) return;
                int c1 = Math.Min(Col, ColSel), c2 = Math.Max(Col, ColSel);
                if (value == SortSettings.flexSortUseColSort) base.Sort(SortFlags.UseColSort, c1, c2);
                else base.Sort((int)value % 2 == 0 ? SortFlags.Descending : SortFlags.Ascending, c1, c2);
            }
        }

        public new void Clear() => Clear(ClearWhereSettings.flexClearEverywhere, ClearWhatSettings.flexClearEverything);
        public void Clear(ClearWhereSettings where) => Clear(where, ClearWhatSettings.flexClearEverything);
        public void Clear(ClearWhereSettings where, ClearWhatSettings what)
        {
            var f = what == ClearWhatSettings.flexClearEverything ? ClearFlags.Content | ClearFlags.Style : what == ClearWhatSettings.flexClearFormatting ? ClearFlags.Style : ClearFlags.Content;
            if (where == ClearWhereSettings.flexClearSelection) { Selection.Clear(f); return; }
            int r0 = where == ClearWhereSettings.flexClearScrollable ? R.Fixed : 0, c0 = where == ClearWhereSettings.flexClearScrollable ? C.Fixed : 0;
            if (R.Count > r0 && C.Count > c0) GetCellRange(r0, c0, R.Count - 1, C.Count - 1).Clear(f);
        }
        public new void AutoSize(int col) => AutoSizeCols(col, col, 4);
        public new void AutoSize(int c1, int c2) => AutoSizeCols(c1, c2, 4);
        /// <summary>
        /// The equal flag is ignored here; the classic grid gives every column in the range the
        /// same width when it is set.
        /// </summary>
        public new void AutoSize(int c1, int c2, bool equal, int extra) => AutoSizeCols(c1, c2, extra);
        public void AutoSize(int c1, int c2, bool equal) => AutoSizeCols(c1, c2, 4);

        // "<Code|^Date|>Amount;Row1|Row2": columns with alignment (< left, ^ center, > right) and header text
        string formatString;
        public string FormatString
        {
            get => formatString;
            set
            {
                formatString = value ?? "";
                var parts = formatString.Split(';');
                var heads = parts[0].Split('|');
                if (parts[0] != "") { C.Count = Math.Max(heads.Length, C.Fixed); }
                using (var g = CreateGraphics())
                    for (int c = 0; c < heads.Length && parts[0] != ""; c++)
                    {
                        var h = heads[c];
                        if (h.StartsWith("<")) { C[c].TextAlign = TextAlignEnum.LeftCenter; h = h.Substring(1); }
                        else if (h.StartsWith("^")) { C[c].TextAlign = TextAlignEnum.CenterCenter; h = h.Substring(1); }
                        else if (h.StartsWith(">")) { C[c].TextAlign = TextAlignEnum.RightCenter; h = h.Substring(1); }
                        if (R.Fixed > 0) base[0, c] = h;
                        C[c].Width = Math.Max(20, TextRenderer.MeasureText(g, h, Font).Width + 8);
                    }
                if (parts.Length > 1 && C.Fixed > 0)
                {
                    var rh = parts[1].Split('|');
                    for (int r = 0; r < rh.Length; r++) { if (r >= R.Count) R.Count = r + 1; base[r, 0] = rh[r]; }
                }
            }
        }
    }
}
