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
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Left, Top, Right, Bottom }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum ToolTipAnchor { Default, Object, Cursor }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused }
    public enum ImageContentAnimationType { None, Push, Expand, Slide }
    public enum GroupElementLocation { Default, BeforeText, AfterText }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
        internal StringFormat GetStringFormat()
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
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
        public TextOptions GetTextOptions() => TextOptions;
        public string Name { get; set; }
        public SizeF CalcDefaultTextSize() => CalcDefaultTextSize(null);
        /// <summary>
        /// The Graphics argument is ignored and the result is TextRenderer's size of a two-letter
        /// sample in Font, one line's height rather than any given text's width; DevExpress
        /// measures with the Graphics when one is passed.
        /// </summary>
        public SizeF CalcDefaultTextSize(Graphics g) => TextRenderer.MeasureText("Wg", Font);
        public void DrawString(DevExpress.Utils.Drawing.GraphicsCache cache, string text, Rectangle bounds, Brush brush) => cache.Graphics.DrawString(text, Font, brush, bounds, TextOptions.GetStringFormat());
    }

    public class SerializableAppearanceObject : AppearanceObject { }

    public class DXMouseEventArgs : MouseEventArgs
    {
        public DXMouseEventArgs(MouseButtons button, int clicks, int x, int y, int delta) : base(button, clicks, x, y, delta) { }
        public bool Handled { get; set; }
    }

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
    }
    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public bool AllowHtmlText { get; set; }
        public override string ToString() => string.Join(Environment.NewLine, Items.ConvertAll(i => (i as ToolTipItem)?.Text ?? ""));
    }

    public class ToolTipController : Component
    {
        readonly ToolTip tip = new ToolTip();
        public void SetToolTip(Control c, string text) => tip.SetToolTip(c, text);
        public string GetToolTip(Control c) => tip.GetToolTip(c);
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
        /// <summary>
        /// Title and HTML settings are dropped in this stub, while DevExpress shows the title above
        /// the tooltip text and can render HTML.
        /// </summary>
        public void SetTitle(Control c, string text) { }
        public void SetAllowHtmlText(Control c, DefaultBoolean b) { }
    }

    public class OptionsLayoutBase
    {
        public static OptionsLayoutBase FullLayout { get; } = new OptionsLayoutBase();
    }

    public class ImageCollectionStreamer { }
    public class ImageCollection : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public ImageCollection() { }
        public ImageCollection(IContainer c) { c?.Add(this); }
        public ImageList.ImageCollection Images => list.Images;
        readonly ImageList list = new ImageList();
        /// <summary>
        /// Setting ImageStream loads no images in this stub, unlike DevExpress, which reads the
        /// designer-saved images from it, so Images stays empty unless images are added in code.
        /// </summary>
        public ImageCollectionStreamer ImageStream { get; set; }
        public Size ImageSize { get => list.ImageSize; set => list.ImageSize = value; }
        public Color TransparentColor { get => list.TransparentColor; set => list.TransparentColor = value; }
    }
}

namespace DevExpress.Utils.Drawing
{
    public class GraphicsCache : IDisposable
    {
        public GraphicsCache(Graphics g) { Graphics = g; }
        public GraphicsCache(PaintEventArgs e) { Graphics = e.Graphics; }
        public Graphics Graphics { get; }
        /// <summary>
        /// Each call builds a new brush that nothing here disposes, since Dispose below is empty;
        /// DevExpress keeps such brushes in the cache and frees them when the cache is disposed.
        /// </summary>
        public Brush GetGradientBrush(Rectangle r, Color c1, Color c2, System.Drawing.Drawing2D.LinearGradientMode mode) => new System.Drawing.Drawing2D.LinearGradientBrush(r, c1, c2, mode);
        public void Dispose() { }
    }
}

namespace DevExpress.Utils.Controls
{
    public enum SnapMode { None = 0, OwnerControl = 1, ParentEdges = 2, OwnerParentEdges = 4, SnapForms = 8, All = 15 }
}

namespace DevExpress.Utils.Behaviors
{
    public class BehaviorManager : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public BehaviorManager() { }
        public BehaviorManager(IContainer c) { c?.Add(this); }
    }
}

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
        public bool IsTotalSummary { get; set; }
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
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public string SkinName { get; set; } = "";
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
    }
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer c) { c?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
    }
}
