// Stand-in for ComponentOne C1.Win.C1Input: text/numeric editors holding typed values, and a drop-down control that opens its form by type name.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    /// <summary>
    /// Imitates C1Input editors. C1TextBox keeps a typed Value and writes it to Text through a
    /// DisplayFormat pattern or the Formatting event. Edited text is parsed back only when Value is
    /// read, on Leave or on UpdateValueWithCurrentText. C1DropDownControl adds a button that uses a
    /// DropDownForm, or creates one from a type name, and shows it below itself. When that form
    /// closes with OK, it raises PostChanges and the control raises DropDownClosed.
    /// </summary>
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black }
    public enum FormatTypeEnum { DefaultFormat, UseEvent, CustomFormat, GeneralNumber, Currency, NumericCurrency = Currency, FixedNumber, StandardNumber, Percent, Scientific, Integer, Hexadecimal, YesNo, TrueFalse, OnOff, GeneralDate, LongDate, MediumDate, ShortDate, LongTime, MediumTime, ShortTime, ShortDateShortTime, LongDateShortTime, LongDateLongTime, ShortDateLongTime, Custom = CustomFormat }
    [Flags] public enum FormatInfoInheritFlags { None = 0, FormatType = 1, CustomFormat = 2, NullText = 4, EmptyAsNull = 8, TrimStart = 16, TrimEnd = 32, CaseSensitive = 64, All = 127 }
    [Flags] public enum ParseInfoInheritFlags { None = 0, FormatType = 1, CustomFormat = 2, NullText = 4, EmptyAsNull = 8, TrimStart = 16, TrimEnd = 32, CaseSensitive = 64, NumberStyle = 128, DateTimeStyle = 256, ErrorMessage = 512, All = 1023 }
    [Flags] public enum NumberStyleFlags { None = 0, AllowLeadingWhite = 1, AllowTrailingWhite = 2, AllowLeadingSign = 4, AllowTrailingSign = 8, AllowParentheses = 16, AllowDecimalPoint = 32, AllowThousands = 64, AllowExponent = 128, AllowCurrencySymbol = 256, Integer = 7, Number = 111, Float = 167, Currency = 383, Any = 511 }
    [Flags] public enum DropDownControlButtonFlags { None = 0, UpDown = 1, DropDown = 2, Modal = 4, DownArrow = 2 }
    [Flags] public enum DropDownFormOptionsFlags { None = 0, AutoCloseOnChange = 1, AutoCloseOnEsc = 2, CloseOnEscapeKey = 2, SizeGrip = 4, FixedWidth = 8, FixedHeight = 16, FixedSize = 24, FixedDropDirection = 32, ShowPopupForArrowKey = 64, CloseOnBackSpaceKey = 128, CloseOnValueChangedOnMouseDown = 256, Focus = 512, NoPostOnEnter = 1024 }
    public enum DropDownFormAlignmentEnum { Default, Left, Center, Right }
    public enum VerticalAlignEnum { Top, Center, Bottom }

    public class FormatEventArgs : EventArgs
    {
        public FormatEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public string Text { get; set; }
        public FormatTypeEnum FormatType { get; set; }
        public bool Succeeded { get; set; } = true;
    }
    public delegate void FormatEventHandler(object sender, FormatEventArgs e);
    public class DropDownClosedEventArgs : EventArgs
    {
        public DropDownClosedEventArgs(bool byUser) { SelectedByUser = byUser; }
        public bool SelectedByUser { get; }
    }
    public delegate void DropDownClosedEventHandler(object sender, DropDownClosedEventArgs e);

    public class FormatInfo
    {
        internal Action Changed;
        FormatTypeEnum type; string custom;
        public FormatTypeEnum FormatType { get => type; set { type = value; Changed?.Invoke(); } }
        public string CustomFormat { get => custom; set { custom = value; Changed?.Invoke(); } }
        public FormatInfoInheritFlags Inherit { get; set; }
        public string NullText { get; set; } = "";
        public bool EmptyAsNull { get; set; }
        public bool TrimStart { get; set; }
        public bool TrimEnd { get; set; }
        internal string Pattern
        {
            get
            {
                switch (type)
                {
                    case FormatTypeEnum.CustomFormat: return custom;
                    case FormatTypeEnum.GeneralNumber: return "G";
                    case FormatTypeEnum.Currency: return "C";
                    case FormatTypeEnum.FixedNumber: return "F2";
                    case FormatTypeEnum.StandardNumber: return "N2";
                    case FormatTypeEnum.Percent: return "P";
                    case FormatTypeEnum.Scientific: return "E";
                    case FormatTypeEnum.Integer: return "N0";
                    case FormatTypeEnum.ShortDate: return "d";
                    case FormatTypeEnum.LongDate: return "D";
                    case FormatTypeEnum.ShortTime: return "t";
                    case FormatTypeEnum.LongTime: return "T";
                    case FormatTypeEnum.GeneralDate: return "G";
                }
                return null;
            }
        }
    }
    public class ParseInfo : FormatInfo
    {
        public new ParseInfoInheritFlags Inherit { get; set; }
        public NumberStyleFlags NumberStyle { get; set; } = NumberStyleFlags.Number;
        public string ErrorMessage { get; set; }
    }
    public class ErrorInfo { public bool BeepOnError { get; set; } public bool ShowErrorMessage { get; set; } = true; public string ErrorMessage { get; set; } public bool CanLoseFocus { get; set; } }
    public class PostValidation { public bool AllowDbNull { get; set; } = true; }
    public class CalculatorSettings { public Color BackColor { get; set; } public string FormatString { get; set; } }

    // A text box that holds a typed value and shows it formatted.
    public class C1TextBox : TextBox, ISupportInitialize
    {
        object value; bool setting, edited;
        public C1TextBox()
        {
            // EditFormat changes do nothing here, so the text always uses DisplayFormat, even
            // while the control has focus. C1Input switches to the edit format while the value is
            // being edited.
            DisplayFormat.Changed = () => ShowValue(); EditFormat.Changed = () => { };
        }
        public Type DataType { get; set; } = typeof(string);
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public ParseInfo ParseInfo { get; } = new ParseInfo();
        public ErrorInfo ErrorInfo { get; } = new ErrorInfo();
        public PostValidation PostValidation { get; } = new PostValidation();
        public FormatTypeEnum FormatType { get => DisplayFormat.FormatType; set => DisplayFormat.FormatType = value; }
        public string CustomFormat { get => DisplayFormat.CustomFormat; set => DisplayFormat.CustomFormat = value; }
        public string NullText { get => DisplayFormat.NullText; set => DisplayFormat.NullText = value; }
        public bool EmptyAsNull { get => DisplayFormat.EmptyAsNull; set => DisplayFormat.EmptyAsNull = value; }
        public bool TrimStart { get; set; }
        public bool TrimEnd { get; set; }
        public bool NumericInput { get; set; }
        public bool DisableOnNoData { get; set; }
        public bool ShowFocusRectangle { get; set; }
        public bool ShowContextMenu { get; set; } = true;
        public Control Label { get; set; }
        public VerticalAlignEnum VerticalAlign { get; set; }
        /// <summary>
        /// VisualStyle, BorderColor, DisabledForeColor and NegativeForeColor are only stored in
        /// this stub and never drawn. In C1Input they change how the control looks.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }
        public Color BorderColor { get; set; }
        public Color DisabledForeColor { get; set; }
        public Color NegativeForeColor { get; set; }
        public Padding ImagePadding { get; set; }
        public int GapHeight { get; set; }
        public event FormatEventHandler Formatting, Parsing;
        public event EventHandler ValueChanged;
        public void BeginInit() { }
        public void EndInit() { }

        public object Value
        {
            get
            {
                if (edited && !setting) { value = ParseText(Text); edited = false; }
                return value;
            }
            set { this.value = value; edited = false; ShowValue(); ValueChanged?.Invoke(this, EventArgs.Empty); }
        }
        protected override void OnTextChanged(EventArgs e) { if (!setting) edited = true; base.OnTextChanged(e); }
        protected override void OnLeave(EventArgs e)
        {
            if (edited) { var old = value; var v = Value; ShowValue(); if (!Equals(old, v)) ValueChanged?.Invoke(this, EventArgs.Empty); }
            base.OnLeave(e);
        }
        public bool ValueIsDbNull => Value == null || Value is DBNull;
        public void UpdateValueWithCurrentText() { value = ParseText(Text); edited = false; }
        protected virtual object ParseText(string t)
        {
            // Only TrimStart is applied here; TrimEnd is stored but ignored, while C1Input also
            // trims trailing white space when it is set.
            if (TrimStart) t = t.TrimStart();
            if (string.IsNullOrEmpty(t) || (NullText != "" && t == NullText)) return EmptyAsNull || DataType != typeof(string) ? DBNull.Value : (object)t;
            if (DataType == null || DataType == typeof(string) || DataType == typeof(object)) return t;
            var pe = new FormatEventArgs(t) { Text = t };
            if (Parsing != null) { Parsing(this, pe); if (!Equals(pe.Value, t)) return pe.Value; }
            try { return Convert.ChangeType(DataType == typeof(DateTime) ? t : t.Replace(CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, ""), DataType, CultureInfo.CurrentCulture); }
            catch (Exception) { return value; }
        }
        internal string FormatValue(object v)
        {
            if (DisplayFormat.FormatType == FormatTypeEnum.UseEvent && Formatting != null)
            {
                var e = new FormatEventArgs(v) { FormatType = FormatTypeEnum.UseEvent }; Formatting(this, e); return e.Text ?? "";
            }
            if (v == null || v is DBNull) return NullText ?? "";
            var p = DisplayFormat.Pattern;
            return !string.IsNullOrEmpty(p) && v is IFormattable f ? f.ToString(p, CultureInfo.CurrentCulture) : Convert.ToString(v, CultureInfo.CurrentCulture);
        }
        void ShowValue() { if (setting) return; setting = true; try { Text = FormatValue(value); } finally { setting = false; } }
    }

    public class C1NumericEdit : C1TextBox
    {
        public C1NumericEdit() { DataType = typeof(decimal); TextAlign = HorizontalAlignment.Right; NullText = ""; base.Value = 0m; }
        /// <summary>
        /// VisibleButtons and Calculator are only stored, so this stub shows no up/down or
        /// calculator button. C1NumericEdit shows the buttons these settings select.
        /// </summary>
        public DropDownControlButtonFlags VisibleButtons { get; set; }
        public CalculatorSettings Calculator { get; } = new CalculatorSettings();
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            var sep = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '-' && e.KeyChar.ToString() != sep && e.KeyChar != '.') e.Handled = true;
            base.OnKeyPress(e);
        }
    }

    public class C1DateEdit : C1TextBox
    {
        /// <summary>
        /// No calendar drop-down is shown in this stub, unlike C1DateEdit, which offers one for
        /// picking the date.
        /// </summary>
        public C1DateEdit() { DataType = typeof(DateTime); FormatType = FormatTypeEnum.ShortDate; }
    }

    public class C1Label : Label
    {
        public object Value { get => Text; set => Text = Convert.ToString(value); }
        public FormatTypeEnum FormatType { get; set; }
        public VisualStyle VisualStyle { get; set; }
    }

    public class C1Button : Button, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }
    }

    public class DropDownItem : ToolStripMenuItem
    {
        public DropDownItem() { }
        public DropDownItem(string text) : base(text) { }
        Enums.InputImageAlignment align = Enums.InputImageAlignment.MiddleCenter;
        static readonly ContentAlignment[] aligns = { ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight, ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight, ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight };
        public new Enums.InputImageAlignment ImageAlign { get => align; set { align = value; base.ImageAlign = aligns[(int)value]; } }
    }

    // A button with a main action and a menu of items.
    public class C1SplitButton : Button, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly ContextMenuStrip menu = new ContextMenuStrip();
        public C1SplitButton() { }
        public ToolStripItemCollection Items => menu.Items;
        public DropDownItem DefaultItem { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBaseStyle { get; set; }
        protected override void OnClick(EventArgs e)
        {
            if (DefaultItem != null) DefaultItem.PerformClick();
            else if (menu.Items.Count > 0) menu.Show(this, new Point(0, Height));
            base.OnClick(e);
        }
    }

    // A text box with a button that opens a drop-down form (DropDownForm, or one made from DropDownFormClassName).
    public class C1DropDownControl : C1TextBox
    {
        readonly Button btn = new Button { Text = "\u25BE", Dock = DockStyle.Right, Width = 18, Cursor = Cursors.Default, TabStop = false, FlatStyle = FlatStyle.Flat };
        DropDownForm form; string className; DropDownControlButtonFlags buttons = DropDownControlButtonFlags.DropDown;
        public C1DropDownControl()
        {
            btn.FlatAppearance.BorderSize = 0;
            btn.Click += (s, e) => { if ((buttons & DropDownControlButtonFlags.Modal) != 0 && (buttons & DropDownControlButtonFlags.DropDown) == 0) ModalButtonClick?.Invoke(this, EventArgs.Empty); else OpenDropDown(); };
            Controls.Add(btn);
        }
        public DropDownControlButtonFlags VisibleButtons { get => buttons; set { buttons = value; btn.Visible = value != DropDownControlButtonFlags.None; btn.Text = (value & DropDownControlButtonFlags.DropDown) != 0 ? "\u25BE" : "..."; } }
        public DropDownFormAlignmentEnum DropDownFormAlign { get; set; }
        public bool InterceptArrowKeys { get; set; } = true;
        public string DropDownFormClassName { get => className; set { if (className != value) { className = value; form = null; } } }
        public DropDownForm DropDownForm
        {
            get
            {
                if (form == null && !string.IsNullOrEmpty(className))
                {
                    var t = FindType(className) ?? throw new TypeLoadException("Drop-down form type not found: " + className);
                    DropDownForm = (DropDownForm)Activator.CreateInstance(t, true);
                }
                return form;
            }
            set { form = value; if (form != null) form.ownerControl = this; }
        }
        static Type FindType(string name)
        {
            var t = Type.GetType(name, false, true); if (t != null) return t;
            var comma = name.IndexOf(','); var tn = comma > 0 ? name.Substring(0, comma).Trim() : name;
            foreach (var a in AppDomain.CurrentDomain.GetAssemblies()) { t = a.GetType(tn, false, true); if (t != null) return t; }
            var asm = comma > 0 ? name.Substring(comma + 1).Trim() : tn.IndexOf('.') > 0 ? tn.Substring(0, tn.IndexOf('.')) : null;
            if (asm != null) try { return Assembly.Load(asm).GetType(tn, false, true); } catch (Exception) { }
            return null;
        }
        public bool DroppedDown => form != null && form.Visible;
        public event EventHandler DropDownOpened, ModalButtonClick;
        public event DropDownClosedEventHandler DropDownClosed;
        protected override void OnRightToLeftChanged(EventArgs e) { base.OnRightToLeftChanged(e); btn.Dock = RightToLeft == RightToLeft.Yes ? DockStyle.Left : DockStyle.Right; }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (!e.Handled && (e.KeyCode == Keys.F4 || (e.Alt && e.KeyCode == Keys.Down)) && (buttons & DropDownControlButtonFlags.DropDown) != 0) { e.Handled = true; OpenDropDown(); }
        }
        public void OpenDropDown()
        {
            var f = DropDownForm; if (f == null || f.Visible) return;
            var p = PointToScreen(new Point(0, Height));
            var wa = Screen.FromControl(this).WorkingArea;
            int x = DropDownFormAlign == DropDownFormAlignmentEnum.Right || RightToLeft == RightToLeft.Yes ? p.X + Width - f.Width : DropDownFormAlign == DropDownFormAlignmentEnum.Center ? p.X + (Width - f.Width) / 2 : p.X;
            int y = p.Y + f.Height > wa.Bottom ? p.Y - Height - f.Height : p.Y;
            f.StartPosition = FormStartPosition.Manual; f.Location = new Point(Math.Max(wa.Left, Math.Min(x, wa.Right - f.Width)), Math.Max(wa.Top, y));
            f.DialogResult = DialogResult.None;
            DropDownOpened?.Invoke(this, EventArgs.Empty);
            // The form is shown as a modal dialog here, which blocks the owner form until it
            // closes. C1Input shows its drop-down form as a non-modal popup under the control.
            var r = f.ShowDialog(FindForm());
            if (!IsDisposed) { Focus(); DropDownClosed?.Invoke(this, new DropDownClosedEventArgs(r == DialogResult.OK)); }
        }
        public void CloseDropDown() { if (form != null && form.Visible) form.CloseDropDown(); }
    }

    // The form shown under a C1DropDownControl; PostChanges lets it write back the owner's value.
    public class DropDownForm : Form
    {
        internal C1DropDownControl ownerControl;
        public DropDownForm() { ShowInTaskbar = false; KeyPreview = true; StartPosition = FormStartPosition.Manual; MinimizeBox = false; MaximizeBox = false; }
        public C1DropDownControl OwnerControl => ownerControl;
        public new BorderStyle BorderStyle
        {
            get => FormBorderStyle == FormBorderStyle.None ? BorderStyle.None : FormBorderStyle == FormBorderStyle.FixedSingle ? BorderStyle.FixedSingle : BorderStyle.Fixed3D;
            set => FormBorderStyle = value == BorderStyle.None ? FormBorderStyle.None : value == BorderStyle.FixedSingle ? FormBorderStyle.FixedSingle : FormBorderStyle.Fixed3D;
        }
        public DropDownFormOptionsFlags Options { get; set; }
        public Control FocusControl { get; set; }
        public event EventHandler PostChanges;
        public void CloseDropDown() => CloseDropDown(true);
        public void CloseDropDown(bool doPost) { DialogResult = doPost ? DialogResult.OK : DialogResult.Cancel; if (Visible && !Modal) Close(); }
        protected override void OnShown(EventArgs e) { base.OnShown(e); FocusControl?.Focus(); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (!e.Handled && e.KeyCode == Keys.Escape && (Options & DropDownFormOptionsFlags.AutoCloseOnEsc) != 0) { e.Handled = true; CloseDropDown(false); }
        }
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            base.OnFormClosing(e);
            if (!e.Cancel && DialogResult == DialogResult.OK) OnPostChanges(EventArgs.Empty);
        }
        protected virtual void OnPostChanges(EventArgs e) => PostChanges?.Invoke(this, e);
    }
}

namespace C1.Win.C1Input.Enums
{
    public enum InputImageScaling { None, Clip, NoScaleUp, StretchImageProportionally, Scale }
    public enum InputImageAlignment { TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight, NearCenter, FarCenter }
}
