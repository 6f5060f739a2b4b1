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
    public enum RadDropDownStyle { DropDown, DropDownList }
    public enum RadAutoSizeMode { Auto, FitToAvailableSize, WrapAroundChildren }
    public enum ClickMode { Release, Press, Hover }

    // Settings of a control's drawing element: held only.
    public class RadElement
    {
        public Rectangle ControlBounds { get; set; }
        public Size MinSize { get; set; }
        public bool StretchVertically { get; set; }
        public bool StretchHorizontally { get; set; }
        public bool FlipText { get; set; }
        public RadFitToSizeMode FitToSizeMode { get; set; }
        public ElementVisibility Visibility { get; set; }
    }

    public class RadItem : ToolStripMenuItem
    {
        public RadFitToSizeMode FitToSizeMode { get; set; }
        public new Rectangle Bounds { get; set; }
    }

    public static class ThemeResolutionService
    {
        public static string ApplicationThemeName { get; set; } = "";
    }
}

namespace Telerik.WinControls.Themes
{
    public class RadThemeComponentBase : Component
    {
        public RadThemeComponentBase() { }
        public RadThemeComponentBase(IContainer c) { c?.Add(this); }
        public string ThemeName => GetType().Name.Replace("Theme", "");
    }
    public class Office2010BlueTheme : RadThemeComponentBase { public Office2010BlueTheme() { } public Office2010BlueTheme(IContainer c) : base(c) { } }
    public class BreezeTheme : RadThemeComponentBase { public BreezeTheme() { } public BreezeTheme(IContainer c) : base(c) { } }
    public class TelerikMetroBlueTheme : RadThemeComponentBase { public TelerikMetroBlueTheme() { } public TelerikMetroBlueTheme(IContainer c) : base(c) { } }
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
    public enum SizingMode { None, RightBottom, UpDown, UpDownAndRightBottom }

    public class RadButton : Button
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }

    public class RadMenu : MenuStrip
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }

    public class RadMenuItem : RadItem
    {
        public RadMenuItem() { }
        public RadMenuItem(string text) : base() { Text = text; }
        public ToolStripItemCollection Items => DropDownItems;
    }

    public class RadGroupBox : GroupBox
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
        public string HeaderText { get => Text; set => Text = value; }
        public RadGroupBoxStyle GroupBoxStyle { get; set; }
        public HeaderAlignment HeaderAlignment { get; set; }
    }

    public class RadPanel : Panel
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }

    public class RadPageView : TabControl
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
        public RadPageViewPage SelectedPage { get => SelectedTab as RadPageViewPage; set => SelectedTab = value; }
        public RadPageViewPage DefaultPage { get; set; }
        public PageViewMode ViewMode { get; set; }
    }

    public class RadPageViewPage : TabPage
    {
        public Size ItemSize { get; set; }
    }

    public class RadTextBox : TextBox
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }

    public class RadAutoCompleteBox : TextBox
    {
        public string ThemeName { get; set; }
        public RadElement RootElement { get; } = new RadElement();
    }
}
