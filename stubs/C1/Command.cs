// Stand-in for ComponentOne C1.Win.C1Command (docking tabs, command dock), C1.Win.C1List.C1Combo and C1.Win.Olap.C1OlapPage on WinForms controls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black, Classic }
    public enum TabSizeModeEnum { Normal, Fit, Fixed, FillTabsProportional, FillTabsFixed }
    public enum TabStyleEnum { Classic, Default, Office2003, Office2007, Office2010, OfficeColorful, Rounded, Sloping, VisualStudio2003, WindowsXP }
    [Flags] public enum ButtonLookFlags { Default = 0, Text = 1, Image = 2, TextAndImage = 3 }
    public enum TabTextDirectionEnum { Default, Horizontal, VerticalLeft, VerticalRight }
    public enum FloatHide { Never, Always, Default }
    [Flags] public enum DockingTabPageOptions { None = 0, Default = 0 }

    public class UIStrings { public string[] Content { get; set; } }

    public class C1DockingTab : TabControl, ISupportInitialize
    {
        public int TabsSpacing { get; set; }
        public TabSizeModeEnum TabSizeMode { get; set; }
        public TabStyleEnum TabStyle { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }
        public bool CanAutoHide { get; set; }
        public bool AutoHiding { get; set; }
        public BorderStyle BorderStyle { get; set; }
        public bool ShowCaption { get; set; }
        public bool ShowSingleTab { get; set; } = true;
        public ButtonLookFlags TabLook { get; set; }
        public TabTextDirectionEnum TextDirection { get; set; }
        public StringAlignment AlignTabs { get; set; }
        public bool SelectedTabBold { get; set; }
        public UIStrings UIStrings { get; } = new UIStrings();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class C1DockingTabPage : TabPage
    {
        public string CaptionText { get; set; }
        public bool CaptionVisible { get; set; }
        public Image Image { get; set; }
        public DockingTabPageOptions Options { get; set; }
        public Color TabBackColor { get; set; }
        public Color TabBackColorSelected { get; set; }
    }

    public class C1CommandDock : Panel, ISupportInitialize
    {
        public C1CommandDock() { Dock = DockStyle.Top; }
        public void BeginInit() => SuspendLayout();
        public void EndInit() => ResumeLayout();
        public int Id { get; set; }
        public FloatHide FloatHide { get; set; }
        public bool AllowFloat { get; set; }
    }
}

namespace C1.Win.C1List
{
    public enum CharacterCasingEnum { Normal, Upper, Lower }
    public class RowDivider { public Color Color { get; set; } public int Style { get; set; } }

    // A drop-down list; the designer's layout settings are kept as plain values.
    public class C1Combo : ComboBox, ISupportInitialize
    {
        public char AddItemSeparator { get; set; } = ';';
        public string Caption { get; set; }
        public new CharacterCasingEnum CharacterCasing { get; set; }
        public int ColumnCaptionHeight { get; set; }
        public int ColumnFooterHeight { get; set; }
        public int ContentHeight { get; set; }
        public Color DeadAreaBackColor { get; set; }
        public Color EditorBackColor { get => BackColor; set => BackColor = value; }
        public Font EditorFont { get => Font; set => Font = value; }
        public Color EditorForeColor { get => ForeColor; set => ForeColor = value; }
        public int EditorHeight { get; set; }
        public List<Image> Images { get; } = new List<Image>();
        public long MatchEntryTimeout { get; set; }
        public new short MaxDropDownItems { get => (short)base.MaxDropDownItems; set => base.MaxDropDownItems = Math.Max((short)1, value); }
        public Cursor MouseCursor { get => Cursor; set => Cursor = value; }
        public RowDivider RowDivider { get; } = new RowDivider();
        public Color RowSubDividerColor { get; set; }
        public string PropBag { get; set; }
        /// <summary>
        /// In this stub the whole string is added as one item and AddItemSeparator is ignored,
        /// whereas the ComponentOne combo splits the string at that separator into the columns of a
        /// new row.
        /// </summary>
        public void AddItem(string item) => Items.Add(item);
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace C1.Win.Olap
{
    // Shows the table it is given, grouped by its first column.
    public class C1OlapPage : C1.Win.C1FlexGrid.C1FlexGrid
    {
        public C1OlapPage() { AllowEditing = false; }
        public new object DataSource
        {
            get => base.DataSource;
            // In this stub, setting a source sorts the grid by the first data column and sums each
            // non-bool primitive or decimal column under it. The ComponentOne olap page instead
            // builds its pivot view from the fields chosen in its panel.
            set
            {
                base.DataSource = value;
                if (Cols.Count > Cols.Fixed + 1 && Rows.Count > Rows.Fixed)
                {
                    Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, Cols.Fixed);
                    Tree.Column = Cols.Fixed;
                    for (int c = Cols.Fixed + 1; c < Cols.Count; c++)
                        if (Cols[c].DataType != null && Cols[c].DataType.IsPrimitive && Cols[c].DataType != typeof(bool) || Cols[c].DataType == typeof(decimal))
                            Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, Cols.Fixed, c);
                }
            }
        }
    }
}
