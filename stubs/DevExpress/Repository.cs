// Stand-in for DevExpress.XtraEditors.Repository (editor settings shared by a standalone editor or a grid column): only the members the parts call.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public enum ExportMode { Default, Value, DisplayText }
    public enum GridLookUpViewType { GridView, BandedView, AdvBandedView }

    public class RepositoryItem : Component, ISupportInitialize
    {
        internal BaseEdit Owner;
        int updates;
        bool readOnly;
        public RepositoryItem() { }
        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public bool ReadOnly { get => readOnly; set { readOnly = value; Changed(); } }
        public bool Enabled { get; set; } = true;
        public bool AllowFocused { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public string NullText { get; set; } = "";
        public string AccessibleName { get; set; }
        public string AccessibleDescription { get; set; }
        public object Tag { get; set; }
        public ExportMode ExportMode { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public virtual string EditorTypeName => GetType().Name.Replace("RepositoryItem", "");
        public BaseEdit OwnerEdit => Owner;
        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        public event EventHandler Click, DoubleClick, Enter, Leave, Validated;
        public event KeyEventHandler KeyDown, KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event MouseEventHandler MouseDown, MouseUp;
        public event CancelEventHandler Validating;
        public event ConvertEditValueEventHandler ParseEditValue, FormatEditValue;
        internal void RaiseEditValueChanged(object s, EventArgs e) => EditValueChanged?.Invoke(s, e);
        internal void RaiseEditValueChanging(object s, ChangingEventArgs e) => EditValueChanging?.Invoke(s, e);
        internal void RaiseClick(object s, EventArgs e) => Click?.Invoke(s, e);
        internal void RaiseDoubleClick(object s, EventArgs e) => DoubleClick?.Invoke(s, e);
        internal void RaiseEnter(object s, EventArgs e) => Enter?.Invoke(s, e);
        internal void RaiseLeave(object s, EventArgs e) => Leave?.Invoke(s, e);
        internal void RaiseValidating(object s, CancelEventArgs e) => Validating?.Invoke(s, e);
        internal void RaiseValidated(object s, EventArgs e) => Validated?.Invoke(s, e);
        internal void RaiseKeyDown(object s, KeyEventArgs e) => KeyDown?.Invoke(s, e);
        internal void RaiseKeyUp(object s, KeyEventArgs e) => KeyUp?.Invoke(s, e);
        internal void RaiseKeyPress(object s, KeyPressEventArgs e) => KeyPress?.Invoke(s, e);
        internal void RaiseMouseDown(object s, MouseEventArgs e) => MouseDown?.Invoke(s, e);
        internal void RaiseMouseUp(object s, MouseEventArgs e) => MouseUp?.Invoke(s, e);
        internal object RaiseParse(object v) { if (ParseEditValue == null) return v; var a = new ConvertEditValueEventArgs(v); ParseEditValue(Owner ?? (object)this, a); return a.Value; }
        internal object RaiseFormat(object v) { if (FormatEditValue == null) return v; var a = new ConvertEditValueEventArgs(v); FormatEditValue(Owner ?? (object)this, a); return a.Value; }
        protected void Changed() { if (updates == 0) Owner?.OnPropertiesChanged(); }
        public void BeginUpdate() => updates++;
        public void EndUpdate() { if (--updates <= 0) { updates = 0; Changed(); } }
        public void BeginInit() => updates++;
        public void EndInit() => EndUpdate();
        public virtual void Assign(RepositoryItem item)
        {
            readOnly = item.readOnly; AutoHeight = item.AutoHeight; NullText = item.NullText; BorderStyle = item.BorderStyle;
            DisplayFormat.Assign(item.DisplayFormat); EditFormat.Assign(item.EditFormat); Appearance.Assign(item.Appearance);
        }
        // The text a grid cell or a standalone editor shows for a value.
        public virtual string GetDisplayText(object editValue)
        {
            string text = editValue == null || editValue is DBNull ? NullText : DisplayFormat.GetDisplayText(editValue);
            if (CustomDisplayText != null) { var a = new CustomDisplayTextEventArgs(editValue, text); CustomDisplayText(this, a); text = a.DisplayText; }
            return text;
        }
        public string GetDisplayText(FormatInfo format, object editValue) => format != null && editValue != null ? format.GetDisplayText(editValue) : GetDisplayText(editValue);
        // An editor that works with these settings (the grid's in-place editor).
        public virtual BaseEdit CreateEditor() => new TextEdit();
        internal BaseEdit CreateBoundEditor() { var e = CreateEditor(); e.UseProperties(this); return e; }
        public BaseEdit CreateInplaceEditor() => CreateBoundEditor();
    }

    public class ConvertEditValueEventArgs : EventArgs
    {
        public ConvertEditValueEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void ConvertEditValueEventHandler(object sender, ConvertEditValueEventArgs e);

    public class RepositoryItemCollection : List<RepositoryItem>
    {
        public void AddRange(RepositoryItem[] items) => base.AddRange(items);
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength;
        public RepositoryItemTextEdit() { }
        public MaskProperties Mask { get; } = new MaskProperties();
        public int MaxLength { get => maxLength; set { maxLength = value; Changed(); } }
        public CharacterCasing CharacterCasing { get; set; }
        public char PasswordChar { get; set; }
        public bool UseSystemPasswordChar { get; set; }
        public bool HideSelection { get; set; } = true;
        public string NullValuePrompt { get; set; }
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public bool ValidateOnEnterKey { get; set; }
        public bool ShowNullValuePromptWhenFocused { get; set; }
        public DefaultBoolean AllowNullInput { get; set; }
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public int EditValueChangedDelay { get; set; }
        public HorzAlignment TextAlignment { get; set; }
        public override BaseEdit CreateEditor() => new TextEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemTextEdit t) { Mask.Assign(t.Mask); maxLength = t.maxLength; CharacterCasing = t.CharacterCasing; PasswordChar = t.PasswordChar; }
        }
        public override string GetDisplayText(object editValue)
        {
            if (DisplayFormat.FormatType == FormatType.None && Mask.MaskType == MaskType.Numeric && !string.IsNullOrEmpty(Mask.EditMask) && IsNumber(editValue))
                return new FormatInfo { FormatType = FormatType.Numeric, FormatString = Mask.EditMask }.GetDisplayText(editValue);
            return base.GetDisplayText(editValue);
        }
        internal static bool IsNumber(object o) => o is byte || o is short || o is int || o is long || o is decimal || o is double || o is float;
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles style;
        public RepositoryItemButtonEdit() { Buttons.Changed = Changed; Buttons.Add(new EditorButton()); }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => style; set { style = value; Changed(); } }
        public BorderStyles ButtonsStyle { get; set; }
        public event ButtonPressedEventHandler ButtonClick, ButtonPressed;
        internal void RaiseButtonClick(object s, ButtonPressedEventArgs e) => ButtonClick?.Invoke(s, e);
        internal void RaiseButtonPressed(object s, ButtonPressedEventArgs e) => ButtonPressed?.Invoke(s, e);
        public override BaseEdit CreateEditor() => new ButtonEdit();
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public RepositoryItemPopupBase() { Buttons.Clear(); Buttons.Add(new EditorButton(ButtonPredefines.Combo)); }
        public bool ShowPopupCloseButton { get; set; } = true;
        public bool PopupSizeable { get; set; } = true;
        public bool CloseOnOuterMouseClick { get; set; } = true;
        public bool ShowDropDown { get; set; } = true;
        public bool ImmediatePopup { get; set; }
        public bool ShowPopupShadow { get; set; }
        public KeyShortcut CloseUpKey { get; set; } = KeyShortcut.Empty;
        public Size PopupFormSize { get; set; }
        public Size PopupFormMinSize { get; set; }
        public PopupBorderStyles PopupBorderStyle { get; set; }
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
        public bool SuppressMouseEventOnOuterMouseClick { get; set; }
        public bool CloseOnLostFocus { get; set; } = true;
        public PopupWidthMode PopupWidthMode { get; set; }
        public event CancelEventHandler QueryPopUp, QueryCloseUp;
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        internal void RaiseQueryPopUp(object s, CancelEventArgs e) => QueryPopUp?.Invoke(s, e);
        internal void RaiseQueryCloseUp(object s, CancelEventArgs e) => QueryCloseUp?.Invoke(s, e);
        internal void RaisePopup(object s) => Popup?.Invoke(s, EventArgs.Empty);
        internal void RaiseCloseUp(object s, CloseUpEventArgs e) => CloseUp?.Invoke(s, e);
        internal void RaiseClosed(object s, ClosedEventArgs e) => Closed?.Invoke(s, e);
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items.Changed = Changed; }
        public virtual ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get; set; } = 7;
        public int DropDownItemHeight { get; set; }
        public bool Sorted { get; set; }
        public bool CycleOnDblClick { get; set; } = true;
        public bool UseCtrlScroll { get; set; }
        public bool AutoComplete { get; set; } = true;
        public bool CaseSensitiveSearch { get; set; }
        public event EventHandler SelectedIndexChanged, SelectedValueChanged;
        internal void RaiseSelectedIndexChanged(object s) { SelectedIndexChanged?.Invoke(s, EventArgs.Empty); SelectedValueChanged?.Invoke(s, EventArgs.Empty); }
        public override BaseEdit CreateEditor() => new ComboBoxEdit();
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        public override ComboBoxItemCollection Items => items;
        readonly ImageComboBoxItemCollection items = new ImageComboBoxItemCollection();
        public RepositoryItemImageComboBox() { items.Changed = Changed; }
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public override string GetDisplayText(object editValue) => items.GetItem(editValue)?.Description ?? base.GetDisplayText(editValue);
        public override BaseEdit CreateEditor() => new ImageComboBoxEdit();
    }

    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string valueMember = "", displayMember = "";
        public object DataSource { get => dataSource; set { dataSource = value; Changed(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; Changed(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; Changed(); } }
        public string KeyMember { get; set; } = "";
        public int PopupWidth { get; set; }
        public int DropDownRows { get; set; } = 7;
        public BestFitMode BestFitMode { get; set; }
        public bool ShowHeader { get; set; } = true;
        public bool ShowFooter { get; set; } = true;
        public bool CaseSensitiveSearch { get; set; }
        public new DefaultBoolean AllowNullInput { get; set; }
        public event ProcessNewValueEventHandler ProcessNewValue;
        internal IList Rows() => dataSource == null ? new object[0] : ListBindingHelper.GetList(dataSource, null) as IList ?? new object[0];
        internal static object Field(object row, string member)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(member)) return row is DataRowView v0 ? v0.Row[0] : row;
            if (row is DataRowView v) return v.Row.Table.Columns.Contains(member) ? v[member] : null;
            if (row is DataRow r) return r.Table.Columns.Contains(member) ? r[member] : null;
            return TypeDescriptor.GetProperties(row).Find(member, true)?.GetValue(row);
        }
        public object GetDataSourceRowByKeyValue(object keyValue) => Rows().Cast<object>().FirstOrDefault(r => ValueCompare.Same(Field(r, ValueMember), keyValue));
        public object GetDataSourceRowByDisplayValue(object displayValue) => Rows().Cast<object>().FirstOrDefault(r => ValueCompare.Same(Field(r, DisplayMember), displayValue));
        public object GetDisplayValueByKeyValue(object keyValue) { var r = GetDataSourceRowByKeyValue(keyValue); return r == null ? null : Field(r, DisplayMember); }
        public object GetKeyValueByDisplayValue(object displayValue) { var r = GetDataSourceRowByDisplayValue(displayValue); return r == null ? null : Field(r, ValueMember); }
        public object GetKeyValueByDisplayText(string displayText) => GetKeyValueByDisplayValue(displayText);
        public object GetDataSourceValue(string fieldName, int rowIndex) { var l = Rows(); return rowIndex >= 0 && rowIndex < l.Count ? Field(l[rowIndex], fieldName) : null; }
        public object GetDataSourceValue(object column, int rowIndex) => GetDataSourceValue(column is LookUpColumnInfo c ? c.FieldName : Convert.ToString(column), rowIndex);
        public int GetDataSourceRowIndex(string fieldName, object value) { var l = Rows(); for (int i = 0; i < l.Count; i++) if (ValueCompare.Same(Field(l[i], fieldName), value)) return i; return -1; }
        public override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull) return base.GetDisplayText(editValue);
            var r = GetDataSourceRowByKeyValue(editValue);
            return r == null ? base.GetDisplayText(null) : Convert.ToString(Field(r, DisplayMember));
        }
        internal bool RaiseProcessNewValue(object s, ProcessNewValueEventArgs e) { ProcessNewValue?.Invoke(s, e); return e.Handled; }
        public void ForceInitialize() { }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public RepositoryItemLookUpEdit() { Columns.Changed = Changed; }
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public int AutoSearchColumnIndex { get; set; }
        public int SortColumnIndex { get; set; }
        public SearchMode SearchMode { get; set; }
        public HeaderClickMode HeaderClickMode { get; set; }
        public bool ShowLines { get; set; } = true;
        public bool HighlightedItemStyle { get; set; }
        public DefaultBoolean AllowDropDownWhenReadOnly { get; set; }
        public void PopulateColumns()
        {
            Columns.BeginUpdate(); Columns.Clear();
            var props = ListBindingHelper.GetListItemProperties(DataSource);
            foreach (PropertyDescriptor p in props) Columns.Add(new LookUpColumnInfo(p.Name, p.Name));
            Columns.EndUpdate();
        }
        public override BaseEdit CreateEditor() => new LookUpEdit();
    }

    public class RepositoryItemGridLookUpEdit : RepositoryItemLookUpEditBase
    {
        // The popup grid view; its type lives with the grid (stubs/DevExpressGrid), so it is held as Object here.
        public object View { get; set; }
        public object PopupView { get => View; set => View = value; }
        public GridLookUpViewType ViewType { get; set; }
        public GridLookUpViewType PopupViewType { get; set; }
        public int PopupFilterMode { get; set; }
        public bool AutoComplete { get; set; }
        public bool ShowAddNewButton { get; set; }
        public void PopulateViewColumns() { }
        public override BaseEdit CreateEditor() => new GridLookUpEdit();
    }

    public class RepositoryItemSearchLookUpEdit : RepositoryItemGridLookUpEdit
    {
        public bool ShowClearButton { get; set; } = true;
        public string FindModeText { get; set; }
        public override BaseEdit CreateEditor() => new SearchLookUpEdit();
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public RepositoryItemCheckEdit() { }
        public string Caption { get => caption; set { caption = value; Changed(); } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        public bool AllowGrayed { get; set; }
        public StyleIndeterminate NullStyle { get; set; }
        public CheckStyles CheckStyle { get; set; }
        public Image PictureChecked { get; set; }
        public Image PictureUnchecked { get; set; }
        public Image PictureGrayed { get; set; }
        public int RadioGroupIndex { get; set; } = -1;
        public bool FullFocusRect { get; set; }
        public CheckBoxOptions CheckBoxOptions { get; } = new CheckBoxOptions();
        public ImageOptionsCheck ImageOptions { get; } = new ImageOptionsCheck();
        public event EventHandler CheckedChanged, CheckStateChanged;
        internal void RaiseCheckedChanged(object s) { CheckedChanged?.Invoke(s, EventArgs.Empty); CheckStateChanged?.Invoke(s, EventArgs.Empty); }
        internal CheckState StateOf(object v)
        {
            if (ValueCompare.Same(v, ValueChecked)) return CheckState.Checked;
            if (ValueCompare.Same(v, ValueUnchecked)) return CheckState.Unchecked;
            if (v is bool b) return b ? CheckState.Checked : CheckState.Unchecked;
            if (v != null && !(v is DBNull) && decimal.TryParse(Convert.ToString(v), out var d)) return d != 0 ? CheckState.Checked : CheckState.Unchecked;
            return NullStyle == StyleIndeterminate.Checked ? CheckState.Checked : NullStyle == StyleIndeterminate.Unchecked ? CheckState.Unchecked : CheckState.Indeterminate;
        }
        internal object ValueOf(CheckState s) => s == CheckState.Checked ? ValueChecked : s == CheckState.Unchecked ? ValueUnchecked : ValueGrayed;
        public override string GetDisplayText(object editValue) => StateOf(editValue) == CheckState.Checked ? "Checked" : "Unchecked";
        public override BaseEdit CreateEditor() => new CheckEdit();
    }
    public class CheckBoxOptions { public CheckBoxStyle Style { get; set; } public object SvgImageSize { get; set; } }
    public enum CheckBoxStyle { Default, CheckBox, Radio, Custom, SvgCheckBox1, SvgToggle1, SvgStar1 }
    public class ImageOptionsCheck { public Image ImageChecked { get; set; } public Image ImageUnchecked { get; set; } public Image ImageGrayed { get; set; } }

    public class RepositoryItemToggleSwitch : RepositoryItemCheckEdit
    {
        public string OnText { get; set; } = "On";
        public string OffText { get; set; } = "Off";
        public bool ShowText { get; set; } = true;
        public override BaseEdit CreateEditor() => new ToggleSwitch();
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        int columns; RadioGroupItemsLayout layout;
        public RepositoryItemRadioGroup() { Items.Changed = Changed; }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public int Columns { get => columns; set { columns = value; Changed(); } }
        public RadioGroupItemsLayout ItemsLayout { get => layout; set { layout = value; Changed(); } }
        public bool EnableFocusRect { get; set; }
        public HorzAlignment ItemHorzAlignment { get; set; }
        public VertAlignment ItemVertAlignment { get; set; }
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object s) => SelectedIndexChanged?.Invoke(s, EventArgs.Empty);
        public override string GetDisplayText(object editValue)
        {
            int i = Items.GetItemIndexByValue(editValue);
            return i >= 0 ? Items[i].Description : base.GetDisplayText(editValue);
        }
        public override BaseEdit CreateEditor() => new RadioGroup();
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemSpinEdit() { Buttons.Clear(); Buttons.Add(new EditorButton(ButtonPredefines.SpinUp)); }
        public decimal MinValue { get; set; }
        public decimal MaxValue { get; set; }
        public decimal Increment { get; set; } = 1;
        public bool IsFloatValue { get; set; } = true;
        public override BaseEdit CreateEditor() => new SpinEdit();
    }

    public class RepositoryItemCalcEdit : RepositoryItemPopupBase
    {
        public int Precision { get; set; } = 6;
        public bool ShowCloseButton { get; set; }
        public override BaseEdit CreateEditor() => new CalcEdit();
    }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemDateEdit() { }
        public RepositoryItemDateEdit CalendarTimeProperties => calendar ??= new RepositoryItemDateEdit(0);
        RepositoryItemDateEdit calendar;
        RepositoryItemDateEdit(int inner) { }
        public DateTime MinValue { get; set; }
        public DateTime MaxValue { get; set; }
        public DefaultBoolean VistaDisplayMode { get; set; }
        public DefaultBoolean ShowWeekNumbers { get; set; }
        public bool AllowWeekNumbers { get; set; }
        public bool ShowToday { get; set; } = true;
        public bool ShowClear { get; set; } = true;
        public DefaultBoolean VistaEditTime { get; set; }
        public int CalendarView { get; set; }
        public override BaseEdit CreateEditor() => new DateEdit();
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public DefaultBoolean WordWrap { get; set; }
        public bool AcceptsReturn { get; set; } = true;
        public bool AcceptsTab { get; set; }
        public int LinesCount { get; set; }
        public override BaseEdit CreateEditor() => new MemoEdit();
    }

    public class RepositoryItemMemoExEdit : RepositoryItemPopupBase
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool ShowIcon { get; set; } = true;
        public bool WordWrap { get; set; } = true;
        public override BaseEdit CreateEditor() => new MemoExEdit();
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; Changed(); } }
        public ContentAlignment PictureAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public bool ShowMenu { get; set; } = true;
        public bool ShowZoomSubMenu { get; set; }
        public bool ShowCameraMenuItem { get; set; }
        public int PictureStoreMode { get; set; }
        public int ZoomPercent { get; set; } = 100;
        public override string GetDisplayText(object editValue) => "";
        public override BaseEdit CreateEditor() => new PictureEdit();
    }

    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemPopupBase
    {
        object dataSource; string valueMember = "", displayMember = "";
        public RepositoryItemCheckedComboBoxEdit() { Items.Changed = Changed; }
        public CheckedListBoxItemCollection Items { get; } = new CheckedListBoxItemCollection();
        public object DataSource { get => dataSource; set { dataSource = value; FillFromSource(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; FillFromSource(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; FillFromSource(); } }
        public string SelectAllItemCaption { get; set; } = "(Select All)";
        public bool SelectAllItemVisible { get; set; } = true;
        public char SeparatorChar { get; set; } = ',';
        public bool AllowMultiSelect { get; set; }
        public bool ShowButtons { get; set; } = true;
        public bool ShowAllItemCaption { get; set; }
        public int DropDownRows { get; set; } = 7;
        public bool IncrementalSearch { get; set; }
        public bool ShowToolTipForTrimmedText { get; set; }
        public bool ItemAutoHeight { get; set; }
        public DefaultBoolean ForceUpdateEditValue { get; set; }
        public DefaultBoolean ShowToolTipForTrimmedTextSet { get; set; }
        public CheckedListBoxItemCollection GetItems() => Items;
        void FillFromSource()
        {
            if (dataSource == null) { Changed(); return; }
            var rows = ListBindingHelper.GetList(dataSource, null) as IList;
            Items.BeginUpdate(); Items.Clear();
            if (rows != null)
                foreach (var r in rows)
                {
                    var v = RepositoryItemLookUpEditBase.Field(r, valueMember);
                    Items.Add(new CheckedListBoxItem(v, Convert.ToString(RepositoryItemLookUpEditBase.Field(r, string.IsNullOrEmpty(displayMember) ? valueMember : displayMember))));
                }
            Items.EndUpdate();
        }
        internal string JoinChecked(bool display) =>
            string.Join(SeparatorChar + " ", Items.Where(i => i.CheckState == CheckState.Checked).Select(i => display ? i.ToString() : Convert.ToString(i.Value)));
        public override string GetDisplayText(object editValue)
        {
            var vals = Convert.ToString(editValue).Split(SeparatorChar).Select(s => s.Trim()).Where(s => s != "").ToList();
            return string.Join(SeparatorChar + " ", Items.Where(i => vals.Contains(Convert.ToString(i.Value))).Select(i => i.ToString()));
        }
        public override BaseEdit CreateEditor() => new CheckedComboBoxEdit();
    }

    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase
    {
        public PopupContainerControl PopupControl { get; set; }
        public bool PopupSizeable2 { get; set; }
        public event QueryResultValueEventHandler QueryResultValue;
        public event QueryDisplayTextEventHandler QueryDisplayText;
        internal object RaiseQueryResultValue(object s, object v) { var a = new QueryResultValueEventArgs { Value = v }; QueryResultValue?.Invoke(s, a); return a.Value; }
        internal string RaiseQueryDisplayText(object s, object v, string t) { var a = new QueryDisplayTextEventArgs(v, t); QueryDisplayText?.Invoke(s, a); return a.DisplayText; }
        public override BaseEdit CreateEditor() => new PopupContainerEdit();
    }
}
