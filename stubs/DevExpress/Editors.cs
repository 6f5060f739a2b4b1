// Stand-in for DevExpress.XtraEditors (forms, buttons, labels, panels and the value editors): only the members the parts call.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>
    /// Imitates DevExpress XtraEditors with standard WinForms controls. Each editor keeps its
    /// settings in a RepositoryItem and hosts one control. ShowValue writes EditValue into that
    /// control, and UserChanged brings user edits back; the showing flag stops a value written in
    /// code from coming back as a user edit. Popup editors put a control they build into a
    /// ToolStripDropDown; when it closes, CloseUp runs, its value is taken if accepted, and Closed
    /// is raised. List editors use a ComboBox, and lookups fill it from the settings' rows, mapping
    /// each row to its ValueMember. Many appearance and tooltip members are plain stored
    /// properties.
    /// </summary>
    public enum ImageLocation { Default, TopCenter, TopLeft, TopRight, MiddleCenter, MiddleLeft, MiddleRight, BottomCenter, BottomLeft, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum RadioGroupItemsLayout { Default, Column, Flow }
    public enum PopupWidthMode { Default, UseEditorWidth, ContentWidth }
    public enum SplitPanelVisibility { Both, Panel1, Panel2 }
    public enum SplitFixedPanel { None, Panel1, Panel2 }
    public enum FindMode { Default, Always, FindClick }
    public enum HighlightStyle { Default, Standard, Skinned }

    public class XtraForm : Form
    {
        public XtraForm() { }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool ShowMdiChildCaptionInParentTitle { get; set; }
    }

    public class SimpleButtonImageOptions
    {
        public Image Image { get; set; }
        public int ImageIndex { get; set; } = -1;
        public object ImageList { get; set; }
        public ImageLocation Location { get; set; }
        public Size SvgImageSize { get; set; }
    }

    public class SimpleButton : Button
    {
        public SimpleButton() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public SimpleButtonImageOptions ContextImageOptions { get; } = new SimpleButtonImageOptions();
        public new Image Image { get => base.Image; set { base.Image = value; ImageOptions.Image = value; } }
        public ImageLocation ImageLocation { get; set; }
        public BorderStyles ButtonStyle { get; set; }
        public bool AllowFocus { get => GetStyle(ControlStyles.Selectable); set => SetStyle(ControlStyles.Selectable, value); }
        public DefaultBoolean AllowGlyphSkinning { get; set; }
        public bool ShowFocusRectangle { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public string ToolTip { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public string ToolTipTitle { get; set; }
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (base.Image == null) base.Image = ImageOptions.Image ?? ContextImageOptions.Image;
            if (base.Image != null && !string.IsNullOrEmpty(Text)) TextImageRelation = TextImageRelation.ImageBeforeText;
        }
    }

    public class LabelControl : Label
    {
        public LabelControl() { AutoSize = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public LabelAutoSizeMode AutoSizeMode { get => mode; set { mode = value; AutoSize = value != LabelAutoSizeMode.None; } }
        LabelAutoSizeMode mode;
        public Color LineColor { get; set; }
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public SuperToolTip SuperTip { get; set; }
        public string ToolTip { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public new BorderStyles BorderStyle { get; set; }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        /// <summary>
        /// Stored only: the GroupBox still draws its Text when this is false. In DevExpress a false
        /// value hides the caption bar.
        /// </summary>
        public bool ShowCaption { get; set; } = true;
        public new BorderStyles BorderStyle { get; set; }
        public GroupCaptionImageOptions CaptionImageOptions { get; } = new GroupCaptionImageOptions();
        public bool UseDisabledStatePainter { get; set; } = true;
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class GroupCaptionImageOptions { public Image Image { get; set; } public ImageLocation Location { get; set; } }

    public class SplitContainerControl : SplitContainer
    {
        public bool Horizontal { get => Orientation == Orientation.Vertical; set => Orientation = value ? Orientation.Vertical : Orientation.Horizontal; }
        public int SplitterPosition
        {
            get => SplitterDistance;
            set { try { if (value > 0) SplitterDistance = value; } catch (ArgumentException) { } }
        }
        public new SplitFixedPanel FixedPanel
        {
            get => (SplitFixedPanel)(int)base.FixedPanel;
            set => base.FixedPanel = (System.Windows.Forms.FixedPanel)(int)value;
        }
        public SplitPanelVisibility PanelVisibility
        {
            get => Panel1Collapsed ? SplitPanelVisibility.Panel2 : Panel2Collapsed ? SplitPanelVisibility.Panel1 : SplitPanelVisibility.Both;
            set { Panel1Collapsed = value == SplitPanelVisibility.Panel2; Panel2Collapsed = value == SplitPanelVisibility.Panel1; }
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public bool ShowCaption { get; set; }
        public new BorderStyles BorderStyle { get; set; }
    }

    // A panel that a PopupContainerEdit shows as its drop-down.
    public class PopupContainerControl : Panel, ISupportInitialize
    {
        public PopupContainerControl() { Visible = false; }
        public void BeginInit() { } public void EndInit() { }
        public PopupContainerEdit OwnerEdit { get; internal set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class ListBoxControl : ListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public HighlightStyle HighlightedItemStyle { get; set; }
        public bool IncrementalSearch { get; set; }
    }

    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public CheckedListBoxControl() { CheckOnClick = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public new CheckedListBoxItemCollection Items => items ??= Bind();
        CheckedListBoxItemCollection items;
        CheckedListBoxItemCollection Bind()
        {
            var c = new CheckedListBoxItemCollection();
            c.Changed = () => { base.Items.Clear(); foreach (var i in c) base.Items.Add(i, i.CheckState); };
            ItemCheck += (s, e) => { if (e.Index < c.Count) c[e.Index].CheckState = e.NewValue; };
            return c;
        }
        public void CheckAll() { for (int i = 0; i < base.Items.Count; i++) SetItemChecked(i, true); }
    }

    // ---------------------------------------------------------------- value editors
    // Every editor hosts one WinForms control (Inner) that shows and takes its value; EditValue is the value the code reads.
    public class BaseEdit : Control, ISupportInitialize
    {
        RepositoryItem props;
        object editValue;
        bool showing;
        protected Control Inner { get; private set; }

        public BaseEdit()
        {
            props = CreateProperties(); props.Owner = this;
            var c = CreateInner();
            if (c != null) Host(c);
            Size = new Size(100, 20);
        }
        protected virtual RepositoryItem CreateProperties() => new RepositoryItem();
        protected virtual Control CreateInner() => null;
        public RepositoryItem Properties => props;
        internal void UseProperties(RepositoryItem item) { props = item; item.Owner = this; OnPropertiesChanged(); }
        protected void Host(Control c)
        {
            Inner = c; c.Dock = DockStyle.Fill; Controls.Add(c);
            c.KeyDown += (s, e) => { OnKeyDown(e); if (!e.Handled && e.KeyCode == Keys.Enter && EnterMoveNextControl) { Parent?.SelectNextControl(this, !e.Shift, true, true, true); e.Handled = true; } };
            c.KeyUp += (s, e) => OnKeyUp(e);
            c.KeyPress += (s, e) => OnKeyPress(e);
            c.Click += (s, e) => OnClick(e);
            c.DoubleClick += (s, e) => OnDoubleClick(e);
            c.MouseDown += (s, e) => OnMouseDown(e);
            c.MouseUp += (s, e) => OnMouseUp(e);
            c.MouseMove += (s, e) => OnMouseMove(e);
            c.MouseEnter += (s, e) => OnMouseEnter(e);
            c.MouseLeave += (s, e) => OnMouseLeave(e);
            c.GotFocus += (s, e) => base.OnGotFocus(e);
            c.LostFocus += (s, e) => base.OnLostFocus(e);
            c.TextChanged += (s, e) => OnTextChanged(e);
        }
        protected override void OnGotFocus(EventArgs e) { if (Inner != null && Inner.CanFocus && !Inner.Focused) Inner.Focus(); else base.OnGotFocus(e); }
        public new bool Focus() => Inner != null && Inner.CanFocus ? Inner.Focus() : base.Focus();
        public new bool Focused => base.Focused || (Inner?.ContainsFocus ?? false);
        public override string Text { get => Inner != null ? Inner.Text : base.Text; set { if (Inner != null) Inner.Text = value; else base.Text = value; } }
        public override Color BackColor { get => base.BackColor; set { base.BackColor = value; if (Inner != null) Inner.BackColor = value; } }
        public override Color ForeColor { get => base.ForeColor; set { base.ForeColor = value; if (Inner != null) Inner.ForeColor = value; } }
        public override ContextMenuStrip ContextMenuStrip { get => base.ContextMenuStrip; set { base.ContextMenuStrip = value; if (Inner != null) Inner.ContextMenuStrip = value; } }

        public virtual object EditValue { get => editValue; set => SetEditValue(value, true); }
        internal void SetEditValue(object value, bool show)
        {
            if (Equals(editValue, value)) { if (show) Show(); return; }
            editValue = value;
            if (show) Show();
            OnEditValueChanged();
        }
        void Show() { showing = true; try { ShowValue(); } finally { showing = false; } }
        // Writes EditValue into the hosted control.
        protected virtual void ShowValue() { }
        // The hosted control took a new value from the user.
        protected void UserChanged(object value) { if (!showing) SetEditValue(value, false); }
        protected bool Showing => showing;
        protected bool Loading => props.Loading;
        protected virtual void OnEditValueChanged() { if (Loading) return; EditValueChanged?.Invoke(this, EventArgs.Empty); props.RaiseEditValueChanged(this, EventArgs.Empty); }
        public event EventHandler EditValueChanged;
        // Settings (Properties) changed: show them.
        bool applied;
        protected internal virtual void OnPropertiesChanged() { applied = true; if (Inner is TextBoxBase t) t.ReadOnly = props.ReadOnly; Show(); }
        protected override void OnCreateControl() { base.OnCreateControl(); if (!applied) OnPropertiesChanged(); }
        public virtual string DisplayText => props.GetDisplayText(editValue);
        public bool ReadOnly { get => props.ReadOnly; set => props.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        /// <summary>
        /// Shows the text only as a tooltip on the editor. DevExpress also draws an error icon
        /// inside the editor, placed by ErrorIconAlignment, which this stub stores without using.
        /// </summary>
        public string ErrorText { get => errorText; set { errorText = value; ErrorTip.SetToolTip(this, value); } }
        string errorText;
        static readonly ToolTip ErrorTip = new ToolTip();
        public ErrorIconAlignment ErrorIconAlignment { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public object MenuManager { get; set; }
        public bool AutoSizeInLayoutControl { get; set; }
        public BorderStyles BorderStyle { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        public virtual void SelectAll() { if (Inner is TextBoxBase t) t.SelectAll(); else if (Inner is ComboBox c) c.SelectAll(); }
        public virtual void Reset() => EditValue = null;
        public void RefreshEditValue() => Show();
        public void BeginInit() { }
        public void EndInit() => Show();
        protected override void Dispose(bool disposing) { if (props.Owner == this) props.Owner = null; base.Dispose(disposing); }
        protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); if (!e.Handled) props.RaiseKeyDown(this, e); }
        protected override void OnKeyUp(KeyEventArgs e) { base.OnKeyUp(e); props.RaiseKeyUp(this, e); }
        protected override void OnKeyPress(KeyPressEventArgs e) { base.OnKeyPress(e); if (!e.Handled) props.RaiseKeyPress(this, e); }
        protected override void OnClick(EventArgs e) { base.OnClick(e); props.RaiseClick(this, e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); props.RaiseDoubleClick(this, e); }
        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); props.RaiseMouseDown(this, e); }
        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); props.RaiseMouseUp(this, e); }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); props.RaiseEnter(this, e); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); props.RaiseLeave(this, e); }
        protected override void OnValidating(CancelEventArgs e) { base.OnValidating(e); props.RaiseValidating(this, e); }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); }
    }

    public class TextEdit : BaseEdit
    {
        public TextEdit()
        {
            if (Inner is TextBox b)
            {
                b.TextChanged += (s, e) => UserChanged(ParseText(b.Text));
                b.KeyPress += (s, e) => MaskKey(b, e);
                b.Leave += (s, e) => { if (Properties.Mask.MaskType == MaskType.Numeric) RefreshEditValue(); };
            }
        }
        protected override RepositoryItem CreateProperties() => new RepositoryItemTextEdit();
        protected override Control CreateInner() => new TextBox();
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;
        protected TextBox Box => Inner as TextBox;
        public int SelectionStart { get => Box?.SelectionStart ?? 0; set { if (Box != null) Box.SelectionStart = value; } }
        public int SelectionLength { get => Box?.SelectionLength ?? 0; set { if (Box != null) Box.SelectionLength = value; } }
        public string SelectedText { get => Box?.SelectedText ?? ""; set { if (Box != null) Box.SelectedText = value; } }
        public void Select(int start, int length) => Box?.Select(start, length);
        public void DeselectAll() => Box?.DeselectAll();
        public HorzAlignment TextAlign { get; set; }
        protected override void ShowValue()
        {
            if (Box == null) return;
            var v = EditValue;
            Box.Text = Box.Focused && !(Properties.Mask.MaskType == MaskType.Numeric && RepositoryItemTextEdit.IsNumber(v)) ? Convert.ToString(v) : Properties.GetDisplayText(v);
        }
        protected internal override void OnPropertiesChanged()
        {
            if (Box != null)
            {
                var m = Properties.Mask;
                Box.MaxLength = Properties.MaxLength > 0 ? Properties.MaxLength : m.MaskType == MaskType.Simple && !string.IsNullOrEmpty(m.EditMask) ? m.EditMask.Replace("\\", "").Length : 32767;
                Box.CharacterCasing = Properties.CharacterCasing;
                Box.PasswordChar = Properties.PasswordChar;
            }
            base.OnPropertiesChanged();
        }
        static string Latin(string t)
        {
            var c = t.ToCharArray();
            for (int i = 0; i < c.Length; i++)
            {
                if (c[i] >= '\u06F0' && c[i] <= '\u06F9') c[i] = (char)('0' + c[i] - '\u06F0');
                else if (c[i] >= '\u0660' && c[i] <= '\u0669') c[i] = (char)('0' + c[i] - '\u0660');
            }
            return new string(c);
        }
        protected virtual object ParseText(string text)
        {
            object v = text;
            var m = Properties.Mask;
            if (m.MaskType == MaskType.Numeric)
                v = text.Trim() == "" ? null : decimal.TryParse(Latin(text), NumberStyles.Number | NumberStyles.AllowCurrencySymbol, CultureInfo.CurrentCulture, out var d) ? d : (object)text;
            else if (m.MaskType == MaskType.DateTime || m.MaskType == MaskType.DateTimeAdvancingCaret)
                v = text.Trim() == "" ? null : DateTime.TryParseExact(text, m.EditMask, CultureInfo.CurrentCulture, DateTimeStyles.None, out var dt) || DateTime.TryParse(text, out dt) ? dt : (object)text;
            return v;
        }
        // Numeric masks take digits and separators; a simple mask (e.g. 0000/00/00) fills its slots in place and puts in its literals.
        void MaskKey(TextBox b, KeyPressEventArgs e)
        {
            var m = Properties.Mask;
            if (Properties.ReadOnly) return;
            bool simple = m.MaskType == MaskType.Simple && !string.IsNullOrEmpty(m.EditMask);
            string mask = simple ? m.EditMask.Replace("\\", "") : "";
            bool Slot(int i) => "09#L?&CAa".IndexOf(mask[i]) >= 0;
            int pos = b.SelectionStart;
            if (simple && e.KeyChar == '\b')
            {
                int p = Math.Min(pos, mask.Length) - 1;
                while (p >= 0 && !Slot(p)) p--;
                if (p >= 0 && p < b.TextLength) { b.Select(p, 1); b.SelectedText = "_"; b.SelectionStart = p; }
                e.Handled = true;
                return;
            }
            if (char.IsControl(e.KeyChar)) return;
            // Only Numeric and Simple masks limit keys here; RegEx, Regular and DateTime masks let
            // any key through, and a DateTime value is only parsed afterwards. DevExpress checks
            // each key against those masks as well.
            if (m.MaskType == MaskType.Numeric)
            {
                var sep = CultureInfo.CurrentCulture.NumberFormat;
                e.Handled = !(char.IsDigit(e.KeyChar) || e.KeyChar == '-' || sep.NumberDecimalSeparator.IndexOf(e.KeyChar) >= 0 || sep.NumberGroupSeparator.IndexOf(e.KeyChar) >= 0);
            }
            else if (simple)
            {
                while (pos < mask.Length && !Slot(pos)) { if (pos >= b.TextLength) b.AppendText(mask[pos].ToString()); else if (b.Text[pos] != mask[pos]) { b.Select(pos, 1); b.SelectedText = mask[pos].ToString(); } pos++; b.SelectionStart = pos; }
                char k = pos < mask.Length ? mask[pos] : ' ';
                bool ok = pos < mask.Length && ((k == '0' || k == '9' || k == '#') ? char.IsDigit(e.KeyChar) : (k == 'L' || k == '?') ? char.IsLetter(e.KeyChar) : true);
                if (ok) b.Select(pos, pos < b.TextLength ? 1 : 0);
                e.Handled = !ok;
            }
        }
    }

    public class ButtonEdit : TextEdit
    {
        readonly List<Button> buttons = new List<Button>();
        public ButtonEdit() { }
        protected override RepositoryItem CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
        public event ButtonPressedEventHandler ButtonClick;
        protected internal override void OnPropertiesChanged()
        {
            foreach (var b in buttons) { Controls.Remove(b); b.Dispose(); }
            buttons.Clear();
            // With HideTextEditor this stub shows no buttons and keeps the text box. DevExpress
            // does the reverse: it hides the text area and keeps the buttons.
            if (Properties.TextEditStyle != TextEditStyles.HideTextEditor)
                foreach (var eb in Properties.Buttons.Where(x => x.Visible).Reverse())
                {
                    var b = new Button { Text = eb.Caption, Image = eb.Image, Width = eb.Width > 0 ? eb.Width : 22, Padding = Padding.Empty, Dock = eb.IsLeft != (RightToLeft == RightToLeft.Yes) ? DockStyle.Left : DockStyle.Right, Enabled = eb.Enabled, TabStop = false, Tag = eb };
                    b.Click += (s, e) => OnClickButton(new ButtonPressedEventArgs(eb));
                    if (eb.Image == null && string.IsNullOrEmpty(eb.Caption)) b.Paint += (s, e) => eb.Paint(e.Graphics, b.ClientRectangle, b.Enabled ? SystemColors.ControlText : SystemColors.GrayText);
                    Controls.Add(b); buttons.Add(b);
                }
            if (Inner != null) { Inner.SendToBack(); Inner.BringToFront(); }
            if (Box != null && Properties.TextEditStyle == TextEditStyles.DisableTextEditor) Box.ReadOnly = true;
            base.OnPropertiesChanged();
            if (Box != null && Properties.TextEditStyle == TextEditStyles.DisableTextEditor) Box.ReadOnly = true;
        }
        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); if (Inner is TextBox) OnPropertiesChanged(); }
        protected virtual void OnClickButton(ButtonPressedEventArgs e) { ButtonClick?.Invoke(this, e); Properties.RaiseButtonClick(this, e); }
    }

    public class PopupBaseEdit : ButtonEdit
    {
        ToolStripDropDown drop;
        protected override RepositoryItem CreateProperties() => new RepositoryItemPopupBase();
        public new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)base.Properties;
        public event CancelEventHandler QueryPopUp;
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        protected override void OnClickButton(ButtonPressedEventArgs e)
        {
            base.OnClickButton(e);
            var k = e.Button.Kind;
            if (k == ButtonPredefines.Combo || k == ButtonPredefines.DropDown || k == ButtonPredefines.Down) { if (drop != null) ClosePopup(); else ShowPopup(); }
        }
        // The control the drop-down shows; null when this editor has none.
        protected virtual Control CreatePopupControl() => null;
        // The value the drop-down gives when it closes.
        protected virtual object PopupValue(Control popup) => EditValue;
        public virtual void ShowPopup()
        {
            if (Properties.ReadOnly || !Enabled) return;
            var q = new CancelEventArgs(); QueryPopUp?.Invoke(this, q); Properties.RaiseQueryPopUp(this, q);
            if (q.Cancel) return;
            var c = CreatePopupControl();
            if (c == null) return;
            drop = new ToolStripDropDown { AutoSize = true, Padding = Padding.Empty };
            var fs = Properties.PopupFormSize;
            var size = new Size(Math.Max(Math.Max(c.Width, c.MinimumSize.Width), Math.Max(fs.Width, Width)), Math.Max(Math.Max(c.Height, c.MinimumSize.Height), Math.Max(fs.Height, 60)));
            var host = new ToolStripControlHost(c) { AutoSize = false, Size = size, Margin = Padding.Empty, Padding = Padding.Empty };
            drop.Items.Add(host);
            drop.Closed += (s, e) => FinishPopup(c, e.CloseReason != ToolStripDropDownCloseReason.Keyboard);
            Popup?.Invoke(this, EventArgs.Empty); Properties.RaisePopup(this);
            drop.Show(this, new Point(0, Height));
        }
        void FinishPopup(Control c, bool accept)
        {
            var d = drop; drop = null;
            var a = new CloseUpEventArgs(PopupValue(c), accept);
            RaiseCloseUp(a);
            if (a.AcceptValue) EditValue = a.Value;
            var ce = new ClosedEventArgs(accept ? PopupCloseMode.Normal : PopupCloseMode.Cancel);
            Closed?.Invoke(this, ce); Properties.RaiseClosed(this, ce);
            d?.Items.Clear();
            d?.Dispose();
        }
        public virtual void ClosePopup() => drop?.Close(ToolStripDropDownCloseReason.CloseCalled);
        protected void RaiseCloseUp(CloseUpEventArgs a) { CloseUp?.Invoke(this, a); Properties.RaiseCloseUp(this, a); }
    }

    // Editors whose hosted control is a ComboBox (item list or data source rows).
    public class ListEditBase : PopupBaseEdit
    {
        protected ComboBox Combo => (ComboBox)Inner;
        int lastIndex = -1;
        public ListEditBase()
        {
            Combo.SelectedIndexChanged += (s, e) => { if (!Showing) UserChanged(ItemValue(Combo.SelectedIndex)); if (Combo.SelectedIndex != lastIndex) { lastIndex = Combo.SelectedIndex; OnSelectedIndexChanged(); } };
            Combo.TextUpdate += (s, e) => { if (Combo.DropDownStyle == ComboBoxStyle.DropDown && Combo.SelectedIndex < 0) UserChanged(Combo.Text); };
        }
        protected override Control CreateInner() => new ComboBox { DropDownStyle = ComboBoxStyle.DropDown, IntegralHeight = false };
        public event EventHandler SelectedIndexChanged, SelectedValueChanged;
        protected virtual void OnSelectedIndexChanged() { if (Loading) return; SelectedIndexChanged?.Invoke(this, EventArgs.Empty); SelectedValueChanged?.Invoke(this, EventArgs.Empty); (base.Properties as RepositoryItemComboBox)?.RaiseSelectedIndexChanged(this); }
        protected virtual IList ItemSource => new object[0];
        protected virtual object ItemValue(int index) => index >= 0 && index < ItemSource.Count ? ValueOf(ItemSource[index]) : (Combo.DropDownStyle == ComboBoxStyle.DropDown ? Combo.Text : null);
        protected virtual object ValueOf(object item) => item;
        protected virtual int IndexOfValue(object value) { var l = ItemSource; for (int i = 0; i < l.Count; i++) if (ValueCompare.Same(ValueOf(l[i]), value)) return i; return -1; }
        protected virtual void FillItems() { Combo.Items.Clear(); foreach (var i in ItemSource) Combo.Items.Add(i); }
        protected virtual ComboBoxStyle ComboStyle => Properties.TextEditStyle == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            Combo.BeginUpdate();
            Combo.DropDownStyle = ComboStyle;
            Combo.MaxDropDownItems = Math.Max(1, (base.Properties as RepositoryItemComboBox)?.DropDownRows ?? (base.Properties as RepositoryItemLookUpEditBase)?.DropDownRows ?? 7);
            FillItems();
            Combo.EndUpdate();
            Combo.Enabled = !base.Properties.ReadOnly;
            RefreshEditValue();
        }
        protected override void ShowValue()
        {
            int i = IndexOfValue(EditValue);
            if (Combo.SelectedIndex != i) Combo.SelectedIndex = i;
            if (i < 0) Combo.Text = Combo.DropDownStyle == ComboBoxStyle.DropDown ? Convert.ToString(EditValue) : "";
        }
        public int SelectedIndex
        {
            get => Combo.SelectedIndex;
            set { if (value >= -1 && value < Combo.Items.Count) { Combo.SelectedIndex = value; } }
        }
        public object SelectedItem
        {
            get => Combo.SelectedIndex >= 0 ? ItemSource[Combo.SelectedIndex] : null;
            set => SelectedIndex = ItemSource.IndexOf(value);
        }
        public override void ShowPopup() => Combo.DroppedDown = true;
        public override void ClosePopup() => Combo.DroppedDown = false;
    }

    public class ComboBoxEdit : ListEditBase
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemComboBox();
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;
        protected override IList ItemSource => Properties.Items;
    }

    public class LookUpEditBase : ListEditBase
    {
        IList rows = new object[0];
        protected override RepositoryItem CreateProperties() => new RepositoryItemLookUpEditBase();
        public new RepositoryItemLookUpEditBase Properties => (RepositoryItemLookUpEditBase)base.Properties;
        protected override IList ItemSource => rows;
        // A row picked from the list closes it up (CloseUp) with its value, or the row itself where no ValueMember is set; the editor then takes
        // the value under the ValueMember in force after the handlers (a handler may set it on the grid's settings this in-place copy came from).
        public LookUpEditBase()
        {
            Combo.SelectionChangeCommitted += (s, e) =>
            {
                var r = GetSelectedDataRow(); if (r == null) return;
                var a = new CloseUpEventArgs(ValueOf(r), true); RaiseCloseUp(a);
                var vm = ((RepositoryItemLookUpEditBase)(Properties.Origin ?? Properties)).ValueMember;
                if (a.AcceptValue) EditValue = a.Value == r && vm != "" ? RepositoryItemLookUpEditBase.Field(r, vm) : a.Value;
            };
        }
        protected override object ValueOf(object row) => Properties.ValueMember == "" ? row : RepositoryItemLookUpEditBase.Field(row, Properties.ValueMember);
        /// <summary>
        /// These lookups never accept typed text, whatever TextEditStyle says. In DevExpress a
        /// Standard text style lets the user type to find a row.
        /// </summary>
        protected override ComboBoxStyle ComboStyle => ComboBoxStyle.DropDownList;
        protected override void FillItems()
        {
            rows = Properties.Rows();
            Combo.Items.Clear();
            var dm = string.IsNullOrEmpty(Properties.DisplayMember) ? Properties.ValueMember : Properties.DisplayMember;
            // With neither member set, a row reads as all its fields, as the popup view's columns show it.
            foreach (var r in rows) Combo.Items.Add(string.IsNullOrEmpty(dm) && r is System.Data.DataRowView v ? string.Join(" ", v.Row.ItemArray) : Convert.ToString(RepositoryItemLookUpEditBase.Field(r, dm)));
        }
        protected override void ShowValue() { int i = IndexOfValue(EditValue); if (Combo.SelectedIndex != i) Combo.SelectedIndex = i; }
        public object GetSelectedDataRow() => Combo.SelectedIndex >= 0 && Combo.SelectedIndex < rows.Count ? rows[Combo.SelectedIndex] : null;
        public int ItemIndex { get => SelectedIndex; set => SelectedIndex = value; }
    }

    public class LookUpEdit : LookUpEditBase
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemLookUpEdit();
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)base.Properties;
    }

    public class GridLookUpEditBase : LookUpEditBase
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemGridLookUpEdit();
        public new RepositoryItemGridLookUpEdit Properties => (RepositoryItemGridLookUpEdit)base.Properties;
    }
    public class GridLookUpEdit : GridLookUpEditBase { }

    public class SearchLookUpEdit : GridLookUpEditBase
    {
        /// <summary>
        /// Shows the same plain drop-down list as the other lookups. The DevExpress search lookup
        /// opens a grid with a find panel.
        /// </summary>
        protected override RepositoryItem CreateProperties() => new RepositoryItemSearchLookUpEdit();
        public new RepositoryItemSearchLookUpEdit Properties => (RepositoryItemSearchLookUpEdit)base.Properties;
    }

    public class CheckedComboBoxEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemCheckedComboBoxEdit();
        public new RepositoryItemCheckedComboBoxEdit Properties => (RepositoryItemCheckedComboBoxEdit)base.Properties;
        public CheckedComboBoxEdit() { if (Box != null) Box.ReadOnly = true; EditValue = ""; }
        protected override Control CreatePopupControl()
        {
            var p = Properties;
            var list = new CheckedListBox { CheckOnClick = true, IntegralHeight = false, Width = Math.Max(Width, 150), RightToLeft = RightToLeft };
            int off = p.SelectAllItemVisible && p.Items.Count > 0 ? 1 : 0;
            var state = new bool[p.Items.Count];
            for (int k = 0; k < state.Length; k++) state[k] = p.Items[k].CheckState == CheckState.Checked;
            if (off == 1) list.Items.Add(p.SelectAllItemCaption, state.All(x => x));
            for (int k = 0; k < state.Length; k++) list.Items.Add(p.Items[k], state[k]);
            list.Height = Math.Min(list.Items.Count, Math.Max(p.DropDownRows, 7)) * list.ItemHeight + 8;
            list.Tag = state;
            bool busy = false;
            list.ItemCheck += (s, e) =>
            {
                bool on = e.NewValue == CheckState.Checked;
                if (e.Index >= off) state[e.Index - off] = on;
                if (busy || off == 0 || e.Index != 0) return;
                busy = true;
                for (int k = 1; k < list.Items.Count; k++) list.SetItemChecked(k, on);
                busy = false;
            };
            return list;
        }
        public event QueryResultValueEventHandler QueryResultValue;
        protected override object PopupValue(Control popup)
        {
            var state = (bool[])popup.Tag;
            for (int k = 0; k < state.Length && k < Properties.Items.Count; k++) Properties.Items[k].Checked = state[k];
            var a = new QueryResultValueEventArgs { Value = Properties.JoinChecked(false) };
            QueryResultValue?.Invoke(this, a);
            return a.Value;
        }
        protected override void ShowValue()
        {
            var vals = Convert.ToString(EditValue).Split(Properties.SeparatorChar).Select(s => s.Trim()).Where(s => s != "").ToList();
            Properties.Items.BeginUpdate();
            foreach (var i in Properties.Items) i.CheckState = vals.Contains(Convert.ToString(i.Value)) ? CheckState.Checked : CheckState.Unchecked;
            Properties.Items.EndUpdateQuiet();
            if (Box != null) Box.Text = Properties.JoinChecked(true);
        }
        public void SetEditValue(object value) => EditValue = value;
        public void CheckAll() { foreach (var i in Properties.Items) i.CheckState = CheckState.Checked; EditValue = Properties.JoinChecked(false); }
        // As SynchronizeEditValueWithCheckedItems (on by default): items added checked give the edit value.
        protected internal override void OnPropertiesChanged() { if (Properties.Items.Any(i => i.CheckState == CheckState.Checked)) EditValue = Properties.JoinChecked(false); base.OnPropertiesChanged(); if (Box != null) Box.ReadOnly = true; }
    }

    public class PopupContainerEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemPopupContainerEdit();
        public new RepositoryItemPopupContainerEdit Properties => (RepositoryItemPopupContainerEdit)base.Properties;
        public event QueryResultValueEventHandler QueryResultValue;
        Control oldParent;
        protected override Control CreatePopupControl()
        {
            var c = Properties.PopupControl;
            if (c == null) return null;
            c.OwnerEdit = this; oldParent = c.Parent; c.Parent?.Controls.Remove(c); c.Visible = true;
            return c;
        }
        protected override object PopupValue(Control popup)
        {
            var a = new QueryResultValueEventArgs { Value = EditValue };
            QueryResultValue?.Invoke(this, a);
            var v = Properties.RaiseQueryResultValue(this, a.Value);
            popup.Visible = false;
            if (oldParent != null && !oldParent.IsDisposed) BeginInvoke(new Action(() => { if (popup.Parent == null) oldParent.Controls.Add(popup); }));
            return v;
        }
        protected override void ShowValue()
        {
            if (Box != null) Box.Text = Properties.GetDisplayText(EditValue);
        }
    }

    public class DateEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemDateEdit();
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)base.Properties;
        public DateTime DateTime { get => EditValue is DateTime d ? d : DateTime.MinValue; set => EditValue = value; }
        protected override object ParseText(string text)
        {
            var f = Properties.EditFormat.FormatString;
            if (text.Trim() == "") return null;
            if (!string.IsNullOrEmpty(f) && DateTime.TryParseExact(text, f, CultureInfo.CurrentCulture, DateTimeStyles.None, out var d)) return d;
            return DateTime.TryParse(text, out d) ? d : (object)text;
        }
        protected override Control CreatePopupControl() { var m = new MonthCalendar { MaxSelectionCount = 1 }; if (EditValue is DateTime d) m.SelectionStart = d; m.DateSelected += (s, e) => ClosePopup(); return m; }
        protected override object PopupValue(Control popup) => ((MonthCalendar)popup).SelectionStart.Date;
    }

    public class CalcEdit : PopupBaseEdit
    {
        /// <summary>
        /// CreatePopupControl is not overridden, so the drop button opens nothing here. The
        /// DevExpress CalcEdit opens a calculator.
        /// </summary>
        public CalcEdit() { Properties.Mask.MaskType = MaskType.Numeric; }
        protected override RepositoryItem CreateProperties() => new RepositoryItemCalcEdit();
        public new RepositoryItemCalcEdit Properties => (RepositoryItemCalcEdit)base.Properties;
        public decimal Value { get => EditValue == null || EditValue is DBNull ? 0 : Convert.ToDecimal(EditValue); set => EditValue = value; }
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Box.Multiline = true; Box.AcceptsReturn = true; Box.ScrollBars = ScrollBars.Vertical; }
        protected override RepositoryItem CreateProperties() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
        public string[] Lines { get => Box.Lines; set => Box.Lines = value; }
        protected internal override void OnPropertiesChanged() { Box.ScrollBars = Properties.ScrollBars; Box.WordWrap = Properties.WordWrap != DefaultBoolean.False; Box.AcceptsTab = Properties.AcceptsTab; base.OnPropertiesChanged(); }
    }

    public class MemoExEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemMemoExEdit();
        public new RepositoryItemMemoExEdit Properties => (RepositoryItemMemoExEdit)base.Properties;
        protected override Control CreatePopupControl() => new TextBox { Multiline = true, ScrollBars = ScrollBars.Vertical, Size = new Size(Math.Max(Width, 200), 120), Text = Convert.ToString(EditValue), ReadOnly = Properties.ReadOnly };
        protected override object PopupValue(Control popup) => popup.Text;
    }

    public class CheckEdit : BaseEdit
    {
        protected CheckBox Check => (CheckBox)Inner;
        public CheckEdit()
        {
            Check.CheckStateChanged += (s, e) => { if (!Showing) UserChanged(Properties.ValueOf(Check.CheckState)); };
            Check.AutoCheck = true;
            EditValue = false;
        }
        protected override Control CreateInner() => new CheckBox { ThreeState = false };
        protected override RepositoryItem CreateProperties() => new RepositoryItemCheckEdit();
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;
        public event EventHandler CheckedChanged, CheckStateChanged;
        protected virtual void OnCheckedChanged() { CheckedChanged?.Invoke(this, EventArgs.Empty); CheckStateChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseCheckedChanged(this); }
        public bool Checked { get => CheckState == CheckState.Checked; set => CheckState = value ? CheckState.Checked : CheckState.Unchecked; }
        public CheckState CheckState { get => Properties.StateOf(EditValue); set => EditValue = Properties.ValueOf(value); }
        protected override void ShowValue() { Check.CheckState = Properties.StateOf(EditValue); }
        CheckState last = CheckState.Unchecked;
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            var st = CheckState;
            if (st != last) { last = st; if (!Loading) OnCheckedChanged(); }
        }
        protected internal override void OnPropertiesChanged()
        {
            Check.Text = Properties.Caption; Check.AutoCheck = !Properties.ReadOnly;
            Check.Appearance = Appearance.Normal;
            base.OnPropertiesChanged();
        }
        public override string Text { get => Properties.Caption; set => Properties.Caption = value; }
    }

    /// <summary>
    /// Drawn as an ordinary check box, with OnText or OffText as its caption. DevExpress draws a
    /// sliding switch.
    /// </summary>
    public class ToggleSwitch : CheckEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemToggleSwitch();
        public new RepositoryItemToggleSwitch Properties => (RepositoryItemToggleSwitch)base.Properties;
        public bool IsOn { get => Checked; set => Checked = value; }
        public event EventHandler Toggled;
        protected override void OnCheckedChanged() { base.OnCheckedChanged(); Toggled?.Invoke(this, EventArgs.Empty); }
        protected override void ShowValue() { base.ShowValue(); ShowCaption(); }
        void ShowCaption() { if (Properties.ShowText) Check.Text = Checked ? Properties.OnText : Properties.OffText; }
        protected internal override void OnPropertiesChanged() { base.OnPropertiesChanged(); ShowCaption(); }
    }

    public class RadioGroup : BaseEdit
    {
        readonly List<RadioButton> radios = new List<RadioButton>();
        int selected = -1;
        protected override Control CreateInner() => new Panel();
        protected override RepositoryItem CreateProperties() => new RepositoryItemRadioGroup();
        public new RepositoryItemRadioGroup Properties => (RepositoryItemRadioGroup)base.Properties;
        public event EventHandler SelectedIndexChanged;
        protected override void OnResize(EventArgs e) { base.OnResize(e); Arrange(); }
        protected internal override void OnPropertiesChanged()
        {
            if (Inner == null) return;
            foreach (var r in radios) { Inner.Controls.Remove(r); r.Dispose(); }
            radios.Clear();
            for (int i = 0; i < Properties.Items.Count; i++)
            {
                var it = Properties.Items[i]; int k = i;
                var r = new RadioButton { Text = it.Description, Enabled = it.Enabled && !Properties.ReadOnly, AutoSize = false, Tag = it };
                r.CheckedChanged += (s, e) => { if (r.Checked && !Showing) { selected = k; UserChanged(it.Value); RaiseSelected(); } };
                Inner.Controls.Add(r); radios.Add(r);
            }
            Arrange();
            base.OnPropertiesChanged();
        }
        void Arrange()
        {
            int n = radios.Count; if (n == 0) return;
            var cs = Inner.ClientSize;
            int cols = Properties.Columns > 0 ? Properties.Columns : cs.Height >= n * 20 && cs.Width < n * 80 ? 1 : n;
            int rowsCount = (n + cols - 1) / cols;
            int w = Math.Max(1, (Inner.ClientSize.Width - 4) / cols), h = Math.Max(18, (Inner.ClientSize.Height - 4) / rowsCount);
            bool rtl = RightToLeft == RightToLeft.Yes;
            for (int i = 0; i < n; i++)
            {
                int c = i % cols, row = i / cols;
                int x = rtl ? Inner.ClientSize.Width - 2 - (c + 1) * w : 2 + c * w;
                radios[i].SetBounds(x, 2 + row * h, w, Math.Min(h, 24));
            }
        }
        void RaiseSelected() { if (Loading) return; SelectedIndexChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedIndexChanged(this); }
        protected override void ShowValue()
        {
            int i = Properties.Items.GetItemIndexByValue(EditValue);
            int old = selected; selected = i;
            for (int k = 0; k < radios.Count; k++) radios[k].Checked = k == i;
            if (old != i) RaiseSelected();
        }
        public int SelectedIndex
        {
            get => selected;
            set { if (value < 0 || value >= Properties.Items.Count) EditValue = null; else EditValue = Properties.Items[value].Value; if (selected != value && value >= 0) { selected = value; for (int k = 0; k < radios.Count; k++) radios[k].Checked = k == value; RaiseSelected(); } }
        }
    }

    public class PictureEdit : BaseEdit
    {
        protected PictureBox Picture => (PictureBox)Inner;
        protected override Control CreateInner() => new PictureBox { SizeMode = PictureBoxSizeMode.Zoom };
        protected override RepositoryItem CreateProperties() => new RepositoryItemPictureEdit();
        public new RepositoryItemPictureEdit Properties => (RepositoryItemPictureEdit)base.Properties;
        public Image Image { get => Picture.Image; set => EditValue = value; }
        protected override void ShowValue()
        {
            var v = EditValue;
            if (v is Image img) Picture.Image = img;
            else if (v is byte[] b && b.Length > 0) { try { Picture.Image = Image.FromStream(new System.IO.MemoryStream(b)); } catch (ArgumentException) { Picture.Image = null; } }
            else Picture.Image = null;
        }
        protected internal override void OnPropertiesChanged()
        {
            var m = Properties.SizeMode;
            // Zoom, Squeeze, StretchHorizontal and StretchVertical all map to WinForms Zoom here.
            // DevExpress stretches along one axis only for the last two and keeps a picture that
            // fits at its own size for Squeeze.
            Picture.SizeMode = m == PictureSizeMode.Clip ? PictureBoxSizeMode.Normal : m == PictureSizeMode.Stretch ? PictureBoxSizeMode.StretchImage : PictureBoxSizeMode.Zoom;
            base.OnPropertiesChanged();
        }
    }
}

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType { None, Default, Information, Warning, Critical, User1, User2, User3, User4, User5, User6, User7, User8, User9 }
    public class DXErrorProvider : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly ErrorProvider provider = new ErrorProvider();
        public DXErrorProvider() { }
        public DXErrorProvider(IContainer c) { c?.Add(this); }
        public ContainerControl ContainerControl { get => provider.ContainerControl; set => provider.ContainerControl = value; }
        public void SetError(Control c, string text) => provider.SetError(c, text);
        /// <summary>
        /// The error type is ignored, so every error shows the one standard ErrorProvider icon.
        /// DXErrorProvider shows a different icon for Information, Warning and Critical.
        /// </summary>
        public void SetError(Control c, string text, ErrorType type) => provider.SetError(c, text);
        public void ClearErrors() => provider.Clear();
    }
}

namespace DevExpress.XtraEditors.Filtering { }
namespace DevExpress.XtraEditors.Drawing { }
namespace DevExpress.XtraEditors.ViewInfo { }
namespace DevExpress.XtraEditors.ButtonPanel
{
    public interface IBaseButton { IButtonProperties Properties { get; } }
    public interface IButtonProperties
    {
        string Caption { get; set; }
        object Tag { get; set; }
        bool Checked { get; set; }
        bool Enabled { get; set; }
        bool Visible { get; set; }
    }
}
