// Stands in for the Telerik WinForms controls (Telerik.WinControls.*) the forms use: each derives from the
// nearest WinForms control; theme names, themes and element settings are held and otherwise ignored.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public enum RadFitToSizeMode { FitToParentBounds, FitToParentPadding, FitToParentContent }
    public enum ElementVisibility { Visible, Hidden, Collapsed }
    public enum RadAutoSizeMode { Auto, FitToAvailableSize, WrapAroundChildren }
    public enum ClickMode { Release, Press, Hover }

    // Settings of a control's drawing element: held only.
    public class RadElement
    {
        public Rectangle ControlBounds { get; set; }
        public Size MinSize { get; set; }
        public bool StretchVertically { get; set; }
        public bool FlipText { get; set; }
        public RadFitToSizeMode FitToSizeMode { get; set; }
        public bool ClipDrawing { get; set; }
        public ClickMode ClickMode { get; set; }
        public bool CanFocus { get; set; }
        public RadAutoSizeMode AutoSizeMode { get; set; }
        public bool ApplyShapeToControl { get; set; }
        public ContentAlignment Alignment { get; set; }
        internal readonly List<RadElement> Children = new List<RadElement>();
        internal RadElement With(RadElement child) { Children.Add(child); return this; }
        // Children the designer code reaches: made on first use.
        public RadElement GetChildAt(int index)
        {
            while (Children.Count <= index) Children.Add(new RadElement());
            return Children[index];
        }
    }

    /// <summary>
    /// RadItem is a ToolStripMenuItem, and its Bounds setter keeps only the size and drops the
    /// location, while Telerik's items take both position and size from Bounds.
    /// </summary>
    public class RadItem : ToolStripMenuItem
    {
        public RadFitToSizeMode FitToSizeMode { get; set; }
        // The designer gives a fixed-size item (AutoSize false) its size here.
        public new Rectangle Bounds { get => base.Bounds; set => Size = value.Size; }
    }

    // What every control of the suite has: a theme name (held only).
    public interface RadControl : ISupportInitialize
    {
        string ThemeName { get; set; }
    }

}

namespace Telerik.WinControls.Primitives
{
    public class FillPrimitive : RadElement
    {
        public Color BackColor2 { get; set; }
        public Color BackColor3 { get; set; }
        public Color BackColor4 { get; set; }
    }
}

namespace Telerik.WinControls.Enumerations
{
    public enum BorderStyle { None, Rectangle, Single }
}

namespace Telerik.WinControls.OldShapeEditor
{
    public class CustomShape : Component { public Rectangle Dimension { get; set; } }
}

namespace Telerik.WinControls.Tests
{
    public class DonutShape : Component { }
}

// Namespaces the forms import without using anything from them.
namespace Telerik.WinControls.Chart { internal static class Imported { } }
namespace Telerik.WinControls.UI.Localization { internal static class Imported { } }

namespace Telerik.WinControls.UI.Docking
{
    public enum DockWindowStyle { Normal, Document }
}

namespace Telerik.WinControls.Themes
{
    // Themes change only the look: these do nothing.
    public class Office2010BlueTheme : Component { }
    public class BreezeTheme : Component { }
    public class TelerikMetroBlueTheme : Component { }
}

namespace Telerik.WinControls.UI
{
    using Telerik.WinControls;

    public enum RadGroupBoxStyle { Standard, Office }
    public enum HeaderAlignment { Near, Center, Far }
    public enum GroupBoxHeaderAlignment { Left, Right }
    public enum RadTextAlignment { Left, Center, Right }
    public enum RadVerticalAlignment { Top, Center, Bottom }
    public enum RadDirection { Left, Right, Up, Down }
    public enum PageViewMode { Strip, Stack, Outlook, ExplorerBar, Backstage }
    public enum PageViewItemSizeMode { IndividualSize, EqualSize, EqualWidth, EqualHeight }
    public enum StripViewItemFitMode { None, Fill, Shrink, ShrinkAndFill }
    public enum StripViewItemAlignment { Near, Center, Far }
    public enum StripViewAlignment { Top, Bottom, Left, Right }
    [Flags] public enum StripViewButtons { None = 0, Scroll = 1, Close = 2, ItemList = 4, Auto = 8, All = 15 }

    public class RadButton : Button, RadControl
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
        public RadElement GetChildAt(int index) => RootElement.GetChildAt(index);
        public ContentAlignment ImageAlignment { get => ImageAlign; set => ImageAlign = value; }
        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }
        public bool ShowToolTip { get; set; }
        public bool ShowItemToolTips { get; set; }
        public bool EnableAnalytics { get; set; }
    }

    /// <summary>
    /// Setting RightToLeft is ignored and always reads No, unlike Telerik's RadMenu, which lays its
    /// items out right to left when asked.
    /// </summary>
    public class RadMenu : MenuStrip, RadControl
    {
        // Mono draws a right-to-left menu strip's first items past its left edge; the items stay left to right here.
        public override RightToLeft RightToLeft { get => RightToLeft.No; set { } }
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }

    public class RadMenuItem : RadItem
    {
        public RadMenuItem() { }
        public RadMenuItem(string text) { Text = text; }
        public ToolStripItemCollection Items => DropDownItems;
    }

    public class RadGroupBox : GroupBox, RadControl
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement().With(new RadElement().With(new Primitives.FillPrimitive()));
        public RadElement GetChildAt(int index) => RootElement.GetChildAt(index);
        public string HeaderText { get => Text; set => Text = value; }
        public RadGroupBoxStyle GroupBoxStyle { get; set; }
        public GroupBoxAlignment HeaderAlignment { get; set; }
        public GroupBoxAlignment HeaderTextAlignment { get; set; }
        public ElementVisibility FooterVisibility { get; set; }
        public string FooterText { get; set; }
        public GroupBoxAlignment FooterTextAlignment { get; set; }
    }

    // An alignment setting of a group box, given in any of the alignment enums the forms use (held only).
    public struct GroupBoxAlignment
    {
        public object Value;
        public static implicit operator GroupBoxAlignment(HeaderAlignment a) => new GroupBoxAlignment { Value = a };
        public static implicit operator GroupBoxAlignment(GroupBoxHeaderAlignment a) => new GroupBoxAlignment { Value = a };
        public static implicit operator GroupBoxAlignment(ContentAlignment a) => new GroupBoxAlignment { Value = a };
        public static implicit operator GroupBoxAlignment(RadTextAlignment a) => new GroupBoxAlignment { Value = a };
    }

    public class RadPanel : Panel, RadControl
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
        public new Enumerations.BorderStyle BorderStyle { get; set; }
    }

    public class RadCollapsiblePanel : Panel, RadControl
    {
        public string ThemeName { get; set; }
        /// <summary>
        /// HeaderText is kept as Panel.Text, which a WinForms panel does not draw, so no header
        /// appears, while Telerik's panel shows it in a header bar with an expand button.
        /// </summary>
        public string HeaderText { get => Text; set => Text = value; }
        public RadDirection ExpandDirection { get; set; }
        public Rectangle OwnerBoundsCache { get; set; }
        public RadVerticalAlignment VerticalHeaderAlignment { get; set; }
        // The panel never collapses here, so it is always expanded.
        public void Expand() { }
        public Panel PanelContainer { get; }
        public RadCollapsiblePanel() { PanelContainer = new Panel { Dock = DockStyle.Fill }; Controls.Add(PanelContainer); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadPageViewStripElement : RadElement
    {
        public ContentAlignment Alignment { get; set; }
        public StripViewItemAlignment ItemAlignment { get; set; }
        public StripViewItemFitMode ItemFitMode { get; set; }
        public PageViewItemSizeMode ItemSizeMode { get; set; }
        public StripViewAlignment StripAlignment { get; set; }
        public StripViewButtons StripButtons { get; set; }
    }

    public class RadPageView : TabControl, RadControl
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement().With(new RadPageViewStripElement());
        public RadElement GetChildAt(int index) => RootElement.GetChildAt(index);
        public RadPageViewPage SelectedPage { get => SelectedTab as RadPageViewPage; set => SelectedTab = value; }
        public RadPageViewPage DefaultPage { get; set; }
        /// <summary>
        /// ViewMode and ItemSizeMode are held only: the pages always show as WinForms tabs, while
        /// Telerik lays them out as the Stack, Outlook, ExplorerBar or Backstage view that is
        /// named.
        /// </summary>
        public PageViewMode ViewMode { get; set; }
        public PageViewItemSizeMode ItemSizeMode { get; set; }
        public event EventHandler SelectedPageChanged { add => SelectedIndexChanged += value; remove => SelectedIndexChanged -= value; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public enum PageViewItemType { Default, GroupHeaderItem }

    public class RadPageViewPage : TabPage
    {
        public Image Image { get; set; }
        public SizeF ItemSize { get; set; }
    }

    public class RadPageViewItemPage : RadPageViewPage
    {
        public PageViewItemType ItemType { get; set; }
    }

    public class RadTextBox : TextBox, RadControl
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }

    // A text box that suggests the display texts of its AutoCompleteDataSource while typing.
    public class RadAutoCompleteBox : TextBox, RadControl
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
        public string NullText { get; set; }
        public bool AutoScroll { get; set; }
        /// <summary>
        /// Delimiter and AutoCompleteValueMember are held only, so the box stays plain text with
        /// suggestions, while Telerik's box turns each delimited entry into a token.
        /// </summary>
        public char Delimiter { get; set; } = ';';
        public bool IsReadOnly { get => ReadOnly; set => ReadOnly = value; }
        public string AutoCompleteValueMember { get; set; } = "";
        object source;
        string display = "";
        public object AutoCompleteDataSource { get => source; set { source = value; Fill(); } }
        public string AutoCompleteDisplayMember { get => display; set { display = value; Fill(); } }

        void Fill()
        {
            var texts = new AutoCompleteStringCollection();
            if (source != null)
                foreach (var item in ListBindingHelper.GetList(source) as System.Collections.IEnumerable ?? new object[0])
                {
                    var prop = display == "" ? null : TypeDescriptor.GetProperties(item)[display];
                    texts.Add(Convert.ToString(prop != null ? prop.GetValue(item) : item));
                }
            AutoCompleteCustomSource = texts;
            AutoCompleteSource = AutoCompleteSource.CustomSource;
            AutoCompleteMode = AutoCompleteMode.SuggestAppend;
        }
    }

    public class RadCheckedListDataItem
    {
        public string Text { get; set; }
        public object Value { get; set; }
        public int RowIndex { get; internal set; }
        public override string ToString() => Text;
    }

    // A list whose items can be checked, over its DataSource or the items added to it.
    public class RadCheckedDropDownList : CheckedListBox, RadControl
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
        public string NullText { get; set; }
        /// <summary>
        /// As a CheckedListBox the list is always open, so DropDownHeight,
        /// DefaultItemsCountInDropDown and NullText are held only, unlike Telerik's drop-down,
        /// which shows the checked items as tokens.
        /// </summary>
        public int DropDownHeight { get; set; }
        public int DefaultItemsCountInDropDown { get; set; }
        public RadCheckedDropDownList() { CheckOnClick = true; }
        /// <summary>
        /// Each read builds a new list. Items that came from the DataSource are wrapped in fresh
        /// RadCheckedListDataItem objects each time, with Value read through ValueMember, while
        /// Telerik hands back the list's own items.
        /// </summary>
        public new List<RadCheckedListDataItem> CheckedItems =>
            CheckedIndices.Cast<int>().Select(i => Items[i] is RadCheckedListDataItem d ? WithRowIndex(d, i)
                : new RadCheckedListDataItem { Text = GetItemText(Items[i]), Value = FilterItemOnProperty(Items[i], ValueMember), RowIndex = i }).ToList();
        static RadCheckedListDataItem WithRowIndex(RadCheckedListDataItem d, int i) { d.RowIndex = i; return d; }
    }
}
