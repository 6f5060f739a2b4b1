// Stand-in for DevExpress.Utils, DevExpress.Data, DevExpress.LookAndFeel and DevExpress.Skins: only the members the parts call.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum HKeyPrefix { Default, None, Show, Hide }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Left, Top, Right, Bottom }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum ToolTipAnchor { Default, Object, Cursor }
    public enum ToolTipType { Default, Standard, SuperTip, Flyout }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused }
    public enum ImageContentAnimationType { None, Push, Expand, Slide }
    public enum GroupElementLocation { Default, BeforeText, AfterText }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
        public Trimming Trimming { get; set; }
        public HKeyPrefix HotkeyPrefix { get; set; }
        public void Assign(TextOptions o) { HAlignment = o.HAlignment; VAlignment = o.VAlignment; WordWrap = o.WordWrap; Trimming = o.Trimming; }
        public StringFormat GetStringFormat()
        {
            var f = new StringFormat();
            f.Alignment = HAlignment == HorzAlignment.Center ? StringAlignment.Center : HAlignment == HorzAlignment.Far ? StringAlignment.Far : StringAlignment.Near;
            f.LineAlignment = VAlignment == VertAlignment.Top ? StringAlignment.Near : VAlignment == VertAlignment.Bottom ? StringAlignment.Far : StringAlignment.Center;
            if (WordWrap == WordWrap.NoWrap) f.FormatFlags |= StringFormatFlags.NoWrap;
            return f;
        }
    }

    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseFont { get; set; }
        public bool UseTextOptions { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseImage { get; set; }
    }

    public class AppearanceObject
    {
        Font font;
        public static Font DefaultFont { get; set; } = new Font("Tahoma", 8.25f);
        public static AppearanceObject ControlAppearance { get; } = new AppearanceObject();
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color ForeColor { get; set; }
        public Color BorderColor { get; set; }
        public Font Font { get => font ?? DefaultFont; set => font = value; }
        public Image Image { get; set; }
        public System.Drawing.Drawing2D.LinearGradientMode GradientMode { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
        public string Name { get; set; }
        public void Assign(AppearanceObject a)
        {
            BackColor = a.BackColor; BackColor2 = a.BackColor2; ForeColor = a.ForeColor; BorderColor = a.BorderColor; font = a.font; Image = a.Image;
            TextOptions.Assign(a.TextOptions);
        }
        public void Reset() { BackColor = BackColor2 = ForeColor = BorderColor = Color.Empty; font = null; Image = null; }
        public SizeF CalcDefaultTextSize() => CalcDefaultTextSize(null);
        public SizeF CalcDefaultTextSize(Graphics g) => TextRenderer.MeasureText("Wg", Font);
        public SizeF CalcTextSize(Graphics g, string text, int width) => g.MeasureString(text ?? "", Font, width);
        public void DrawString(object cache, string text, Rectangle bounds) => DrawString(cache, text, bounds, ForeColor.IsEmpty ? SystemBrushes.ControlText : new SolidBrush(ForeColor));
        public void DrawString(object cache, string text, Rectangle bounds, Brush brush)
        {
            var g = cache as Graphics ?? (cache as DevExpress.Utils.Drawing.GraphicsCache)?.Graphics;
            g?.DrawString(text, Font, brush, bounds, TextOptions.GetStringFormat());
        }
        public void FillRectangle(object cache, Rectangle bounds)
        {
            var g = cache as Graphics ?? (cache as DevExpress.Utils.Drawing.GraphicsCache)?.Graphics;
            if (g != null && !BackColor.IsEmpty) using (var b = new SolidBrush(BackColor)) g.FillRectangle(b, bounds);
        }
    }

    public class SerializableAppearanceObject : AppearanceObject { }

    public class AppearanceDefault : AppearanceObject { }

    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public IFormatProvider Format { get; set; }
        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (FormatType == FormatType.None || string.IsNullOrEmpty(FormatString)) return Convert.ToString(value);
            try
            {
                var fs = FormatString.Contains("{") ? FormatString : "{0:" + FormatString + "}";
                return string.Format(Format, fs, value);
            }
            catch (FormatException) { return Convert.ToString(value); }
        }
        public void Assign(FormatInfo f) { FormatType = f.FormatType; FormatString = f.FormatString; Format = f.Format; }
    }

    public class KeyShortcut
    {
        public KeyShortcut() { }
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; set; }
        public static KeyShortcut Empty => new KeyShortcut();
    }

    public abstract class BaseToolTipItem { }
    public class ToolTipItem : BaseToolTipItem
    {
        public string Text { get; set; }
        public Image Image { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int LeftIndent { get; set; }
        public ToolTipItemImageOptions ImageOptions { get; } = new ToolTipItemImageOptions();
        public bool AllowHtmlText { get; set; }
    }
    public class ToolTipItemImageOptions { public Image Image { get; set; } public int ImageIndex { get; set; } = -1; }
    public class ToolTipTitleItem : ToolTipItem { }
    public class ToolTipSeparatorItem : BaseToolTipItem { }
    public class ToolTipItemCollection : List<BaseToolTipItem>
    {
        public ToolTipItem Add(string text) { var i = new ToolTipItem { Text = text }; Add(i); return i; }
        public void AddSeparator() => Add(new ToolTipSeparatorItem());
    }
    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public int MaxWidth { get; set; }
        public bool FixedTooltipWidth { get; set; }
        public bool AllowHtmlText { get; set; }
        public override string ToString() => string.Join(Environment.NewLine, Items.ConvertAll(i => (i as ToolTipItem)?.Text ?? ""));
    }

    public class ToolTipControllerShowEventArgs : EventArgs { public string ToolTip { get; set; } public string Title { get; set; } public SuperToolTip SuperTip { get; set; } }
    public class ToolTipController : Component
    {
        readonly ToolTip tip = new ToolTip();
        public ToolTipController() { }
        public ToolTipController(IContainer c) { c?.Add(this); }
        public static ToolTipController DefaultController { get; } = new ToolTipController();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceTitle { get; } = new AppearanceObject();
        public bool Rounded { get; set; }
        public bool ShowBeak { get; set; }
        public bool AllowHtmlText { get; set; }
        public bool KeepWhileHovered { get; set; }
        public ToolTipIconType IconType { get; set; }
        public ToolTipType ToolTipType { get; set; }
        public int InitialDelay { get => tip.InitialDelay; set => tip.InitialDelay = value; }
        public int AutoPopDelay { get => tip.AutoPopDelay; set => tip.AutoPopDelay = value; }
        public int ReshowDelay { get => tip.ReshowDelay; set => tip.ReshowDelay = value; }
        public void SetToolTip(Control c, string text) => tip.SetToolTip(c, text);
        public string GetToolTip(Control c) => tip.GetToolTip(c);
        public void SetTitle(Control c, string title) { }
        public void SetSuperTip(Control c, SuperToolTip s) => tip.SetToolTip(c, s?.ToString());
        public void SetToolTipIconType(Control c, ToolTipIconType t) { }
        public void ShowHint(string text, Point p) => tip.Show(text, Form.ActiveForm ?? (IWin32Window)new Form(), Form.ActiveForm?.PointToClient(p) ?? p, 3000);
        public void ShowHint(ToolTipControllerShowEventArgs a, Point p) => ShowHint(a.ToolTip, p);
        public void HideHint() { if (Form.ActiveForm != null) tip.Hide(Form.ActiveForm); }
        public ToolTipControllerShowEventArgs CreateShowArgs() => new ToolTipControllerShowEventArgs();
    }

    [ProvideProperty("ToolTip", typeof(Control))]
    public class DefaultToolTipController : Component, IExtenderProvider
    {
        public DefaultToolTipController() { }
        public DefaultToolTipController(IContainer c) { c?.Add(this); }
        public ToolTipController DefaultController { get; } = new ToolTipController();
        public bool CanExtend(object o) => o is Control;
        public string GetToolTip(Control c) => DefaultController.GetToolTip(c);
        public void SetToolTip(Control c, string text) => DefaultController.SetToolTip(c, text);
        public void SetTitle(Control c, string text) { }
        public void SetSuperTip(Control c, SuperToolTip s) => DefaultController.SetSuperTip(c, s);
        public void SetToolTipIconType(Control c, ToolTipIconType t) { }
        public void SetAllowHtmlText(Control c, DefaultBoolean b) { }
    }

    public class OptionsLayoutBase
    {
        public static OptionsLayoutBase FullLayout { get; } = new OptionsLayoutBase();
    }

    public class ImageCollectionStreamer { }
    public class ImageCollection : Component
    {
        public ImageCollection() { }
        public ImageCollection(IContainer c) { c?.Add(this); }
        public ImageList.ImageCollection Images => list.Images;
        readonly ImageList list = new ImageList();
        public ImageCollectionStreamer ImageStream { get; set; }
        public Size ImageSize { get => list.ImageSize; set => list.ImageSize = value; }
        public Color TransparentColor { get => list.TransparentColor; set => list.TransparentColor = value; }
        public void AddImage(Image img) => list.Images.Add(img);
        public void AddImage(Image img, string name) => list.Images.Add(name, img);
        public ImageList ImageList => list;
    }
}

namespace DevExpress.Utils.Drawing
{
    public class GraphicsCache : IDisposable
    {
        public GraphicsCache(Graphics g) { Graphics = g; }
        public GraphicsCache(PaintEventArgs e) { Graphics = e.Graphics; }
        public Graphics Graphics { get; }
        public Brush GetSolidBrush(Color c) => new SolidBrush(c);
        public Pen GetPen(Color c) => new Pen(c);
        public void FillRectangle(Brush b, Rectangle r) => Graphics.FillRectangle(b, r);
        public void FillRectangle(Color c, Rectangle r) { using (var b = new SolidBrush(c)) Graphics.FillRectangle(b, r); }
        public void DrawRectangle(Pen p, Rectangle r) => Graphics.DrawRectangle(p, r);
        public void DrawString(string s, Font f, Brush b, Rectangle r, StringFormat sf) => Graphics.DrawString(s, f, b, r, sf);
        public void Dispose() { }
    }
    public enum ObjectState { Normal = 0, Hot = 1, Pressed = 2, Disabled = 4, Selected = 8 }
}

namespace DevExpress.Utils.Controls
{
    public enum SnapMode { None = 0, OwnerControl = 1, ParentEdges = 2, OwnerParentEdges = 4, SnapForms = 8, All = 15 }
}

namespace DevExpress.Utils.Behaviors
{
    public class BehaviorManager : Component
    {
        public BehaviorManager() { }
        public BehaviorManager(IContainer c) { c?.Add(this); }
    }
}

namespace DevExpress.Utils.Menu
{
    public class DXMenuItem
    {
        public DXMenuItem() { }
        public DXMenuItem(string caption) { Caption = caption; }
        public DXMenuItem(string caption, EventHandler click) { Caption = caption; if (click != null) Click += click; }
        public DXMenuItem(string caption, EventHandler click, Image image) : this(caption, click) { Image = image; }
        public string Caption { get; set; }
        public Image Image { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public bool BeginGroup { get; set; }
        public object Tag { get; set; }
        public Keys Shortcut { get; set; }
        public event EventHandler Click;
        public void PerformClick() => Click?.Invoke(this, EventArgs.Empty);
        internal virtual ToolStripItem ToToolStrip()
        {
            var t = new ToolStripMenuItem(Caption, Image, (s, e) => PerformClick()) { Enabled = Enabled, Visible = Visible };
            return t;
        }
    }
    public class DXMenuCheckItem : DXMenuItem
    {
        public DXMenuCheckItem() { }
        public DXMenuCheckItem(string caption) : base(caption) { }
        public DXMenuCheckItem(string caption, bool check) : base(caption) { Checked = check; }
        public bool Checked { get; set; }
        public event EventHandler CheckedChanged;
        internal override ToolStripItem ToToolStrip()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Checked = Checked, Enabled = Enabled };
            t.Click += (s, e) => { Checked = !Checked; CheckedChanged?.Invoke(this, EventArgs.Empty); PerformClick(); };
            return t;
        }
    }
    public class DXMenuItemCollection : List<DXMenuItem>
    {
        public new void Insert(int index, DXMenuItem item) => base.Insert(Math.Min(index, Count), item);
    }
    public class DXSubMenuItem : DXMenuItem
    {
        public DXSubMenuItem() { }
        public DXSubMenuItem(string caption) : base(caption) { }
        public DXMenuItemCollection Items { get; } = new DXMenuItemCollection();
        internal override ToolStripItem ToToolStrip()
        {
            var t = new ToolStripMenuItem(Caption, Image);
            foreach (var i in Items) { if (i.BeginGroup) t.DropDownItems.Add(new ToolStripSeparator()); t.DropDownItems.Add(i.ToToolStrip()); }
            return t;
        }
    }
    public class DXPopupMenu : DXSubMenuItem
    {
        public void ShowPopup(Control c, Point p)
        {
            var m = new ContextMenuStrip();
            foreach (var i in Items) { if (i.BeginGroup) m.Items.Add(new ToolStripSeparator()); m.Items.Add(i.ToToolStrip()); }
            m.Show(c, p);
        }
    }
}

namespace DevExpress.Utils.Frames { }

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
    public enum CustomSummaryProcess { Start, Calculate, Finalize }
    public class CustomSummaryEventArgs : EventArgs
    {
        public CustomSummaryProcess SummaryProcess { get; set; }
        public object TotalValue { get; set; }
        public object FieldValue { get; set; }
        public object Item { get; set; }
        public int RowHandle { get; set; }
        public int GroupRowHandle { get; set; }
        public int GroupLevel { get; set; }
        public bool TotalValueReady { get; set; }
        public bool IsTotalSummary { get; set; }
        public bool IsGroupSummary { get; set; }
        public object Row { get; set; }
        public Func<string, object> RowValue;
        public object GetValue(string fieldName) => RowValue?.Invoke(fieldName);
    }
    public delegate void CustomSummaryEventHandler(object sender, CustomSummaryEventArgs e);
}

namespace DevExpress.Data.Filtering { }
namespace DevExpress.Data.ExpressionEditor { }
namespace DevExpress.Data.PivotGrid { }

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }
    public enum TouchUIMode { Default, True, False }
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public string SkinName { get; set; } = "";
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
        public Color SkinMaskColor { get; set; }
        public Color SkinMaskColor2 { get; set; }
        public string ActiveSkinName => SkinName;
        public LookAndFeelStyle ActiveStyle => Style;
        public void SetSkinStyle(string skin) => SkinName = skin;
        public void SetDefaultStyle() { Style = LookAndFeelStyle.Skin; SkinName = ""; }
        public void SetFlatStyle() => Style = LookAndFeelStyle.Flat;
        public void SetUltraFlatStyle() => Style = LookAndFeelStyle.UltraFlat;
        public void SetStyle3D() => Style = LookAndFeelStyle.Style3D;
        public void Assign(UserLookAndFeel l) { Style = l.Style; SkinName = l.SkinName; UseDefaultLookAndFeel = l.UseDefaultLookAndFeel; UseWindowsXPTheme = l.UseWindowsXPTheme; }
    }
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer c) { c?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
        public bool EnableBonusSkins { get; set; }
    }
}

namespace DevExpress.Skins
{
    public static class SkinManager
    {
        public static void EnableFormSkins() { }
        public static void EnableMdiFormSkins() { }
        public static bool AllowFormSkins => false;
    }
}
