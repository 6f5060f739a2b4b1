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
        public BaseEdit OwnerEdit => Owner;
        public event EventHandler EditValueChanged;
        public event EventHandler Click, DoubleClick, Enter, Leave;
        public event KeyEventHandler KeyDown, KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event MouseEventHandler MouseDown, MouseUp;
        public event CancelEventHandler Validating;
        internal void RaiseEditValueChanged(object s, EventArgs e) => EditValueChanged?.Invoke(s, e);
        internal void RaiseClick(object s, EventArgs e) => Click?.Invoke(s, e);
        internal void RaiseDoubleClick(object s, EventArgs e) => DoubleClick?.Invoke(s, e);
        internal void RaiseEnter(object s, EventArgs e) => Enter?.Invoke(s, e);
        internal void RaiseLeave(object s, EventArgs e) => Leave?.Invoke(s, e);
        internal void RaiseValidating(object s, CancelEventArgs e) => Validating?.Invoke(s, e);
        internal void RaiseKeyDown(object s, KeyEventArgs e) => KeyDown?.Invoke(s, e);
        internal void RaiseKeyUp(object s, KeyEventArgs e) => KeyUp?.Invoke(s, e);
        internal void RaiseKeyPress(object s, KeyPressEventArgs e) => KeyPress?.Invoke(s, e);
        internal void RaiseMouseDown(object s, MouseEventArgs e) => MouseDown?.Invoke(s, e);
        internal void RaiseMouseUp(object s, MouseEventArgs e) => MouseUp?.Invoke(s, e);
        protected void Changed() { if (updates == 0 && Owner != null && !Owner.IsDisposed) Owner.OnPropertiesChanged(); }
        public void BeginUpdate() => updates++;
        public void EndUpdate() { if (--updates <= 0) { updates = 0; Changed(); } }
        // While the designer initialises the settings (BeginInit..EndInit) the editor shows values but raises no change events.
        int inits;
        internal bool Loading => inits > 0;
        public void BeginInit() { inits++; updates++; }
        public void EndInit() { EndUpdate(); if (inits > 0) inits--; }
        // The text a grid cell or a standalone editor shows for a value.
        public virtual string GetDisplayText(object editValue) => editValue == null || editValue is DBNull ? NullText : DisplayFormat.GetDisplayText(editValue);
        protected internal virtual BaseEdit CreateEditor() => new TextEdit();
        internal BaseEdit CreateBoundEditor() { var e = CreateEditor(); e.UseProperties(this); return e; }
        // An editor that works with these settings, for the grid (stubs/DevExpressGrid) to edit a cell with: as in DevExpress, the editor gets its own copy
        // of the settings (with their event handlers), so what a ShownEditor handler sets on it (a filtered DataSource) stays with that editor.
        public BaseEdit CreateInplaceEditor() { var e = CreateEditor(); var p = (RepositoryItem)MemberwiseClone(); p.Origin = this; e.UseProperties(p); return e; }
        internal RepositoryItem Origin; // the settings an in-place editor's copy was made from
    }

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
        public bool HideSelection { get; set; } = true;
        public string NullValuePrompt { get; set; }
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public bool ValidateOnEnterKey { get; set; }
        public DefaultBoolean AllowNullInput { get; set; }
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public HorzAlignment TextAlignment { get; set; }
        protected internal override BaseEdit CreateEditor() => new TextEdit();
        public override string GetDisplayText(object editValue)
        {
            // A numeric EditMask serves as the display format whenever DisplayFormat has no type,
            // so mask "n2" and value 3 show as "3.00" in an English culture; DevExpress does this
            // only when Mask.UseMaskAsDisplayFormat is set.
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
        public event ButtonPressedEventHandler ButtonClick;
        public TextEditStyles TextEditStyle { get => style; set { style = value; Changed(); } }
        public BorderStyles ButtonsStyle { get; set; }
        internal void RaiseButtonClick(object s, ButtonPressedEventArgs e) => ButtonClick?.Invoke(s, e);
        protected internal override BaseEdit CreateEditor() => new ButtonEdit();
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public RepositoryItemPopupBase() { Buttons.Clear(); Buttons.Add(new EditorButton(ButtonPredefines.Combo)); }
        public bool ShowPopupCloseButton { get; set; } = true;
        public bool CloseOnOuterMouseClick { get; set; } = true;
        public bool ShowPopupShadow { get; set; }
        public KeyShortcut CloseUpKey { get; set; } = KeyShortcut.Empty;
        public Size PopupFormSize { get; set; }
        public Size PopupFormMinSize { get; set; }
        public PopupBorderStyles PopupBorderStyle { get; set; }
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
        public event CancelEventHandler QueryPopUp;
        public bool SuppressMouseEventOnOuterMouseClick { get; set; }
        public bool CloseOnLostFocus { get; set; } = true;
        public PopupWidthMode PopupWidthMode { get; set; }
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event ClosedEventHandler Closed;
        internal void RaiseQueryPopUp(object s, CancelEventArgs e) => QueryPopUp?.Invoke(s, e);
        internal void RaisePopup(object s) => Popup?.Invoke(s, EventArgs.Empty);
        internal void RaiseCloseUp(object s, CloseUpEventArgs e) => CloseUp?.Invoke(s, e);
        internal void RaiseClosed(object s, ClosedEventArgs e) => Closed?.Invoke(s, e);
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public RepositoryItemComboBox() { Items.Changed = Changed; }
        public virtual ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get; set; } = 7;
        public bool Sorted { get; set; }
        public event EventHandler SelectedIndexChanged, SelectedValueChanged;
        internal void RaiseSelectedIndexChanged(object s) { SelectedIndexChanged?.Invoke(s, EventArgs.Empty); SelectedValueChanged?.Invoke(s, EventArgs.Empty); }
        protected internal override BaseEdit CreateEditor() => new ComboBoxEdit();
    }

    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string valueMember = "", displayMember = "";
        public object DataSource { get => dataSource; set { dataSource = value; Changed(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; Changed(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; Changed(); } }
        public string KeyMember { get; set; } = "";
        public int DropDownRows { get; set; } = 7;
        public BestFitMode BestFitMode { get; set; }
        public bool ShowFooter { get; set; } = true;
        public new DefaultBoolean AllowNullInput { get; set; }
        internal IList Rows() => dataSource == null ? new object[0] : ListBindingHelper.GetList(dataSource, null) as IList ?? new object[0];
        internal static object Field(object row, string member)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(member)) return row is DataRowView v0 ? v0.Row[0] : row;
            if (row is DataRowView v) return v.Row.Table.Columns.Contains(member) ? v[member] : null;
            if (row is DataRow r) return r.Table.Columns.Contains(member) ? r[member] : null;
            return TypeDescriptor.GetProperties(row).Find(member, true)?.GetValue(row);
        }
        internal object GetDataSourceRowByKeyValue(object keyValue) => Rows().Cast<object>().FirstOrDefault(r => ValueCompare.Same(Field(r, ValueMember), keyValue));
        public override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull) return base.GetDisplayText(editValue);
            var r = GetDataSourceRowByKeyValue(editValue);
            return r == null ? base.GetDisplayText(null) : Convert.ToString(Field(r, DisplayMember));
        }
        /// <summary>
        /// Does nothing in this stub, since GetDisplayText reads the data source again on each
        /// call; in DevExpress this call finishes the settings' initialization before they are
        /// used.
        /// </summary>
        public void ForceInitialize() { }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public RepositoryItemLookUpEdit() { Columns.Changed = Changed; }
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public bool ShowLines { get; set; } = true;
        public bool HighlightedItemStyle { get; set; }
        public void PopulateColumns()
        {
            Columns.BeginUpdate(); Columns.Clear();
            foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(DataSource)) Columns.Add(new LookUpColumnInfo(p.Name, p.Name));
            Columns.EndUpdate();
        }
        protected internal override BaseEdit CreateEditor() => new LookUpEdit();
    }

    public class RepositoryItemGridLookUpEdit : RepositoryItemLookUpEditBase
    {
        // The popup grid view; its type lives with the grid (stubs/DevExpressGrid), so it is held as Object here.
        // Until the designer gives one, a plain list of columns stands for it.
        public object View { get; set; } = new LookUpPopupView();
        public object PopupView { get => View; set => View = value; }
        public GridLookUpViewType ViewType { get; set; }
        public void PopulateViewColumns()
        {
            // Once View holds a real grid view this returns without filling anything, whereas
            // DevExpress creates that view's columns from the data source.
            if (!(View is LookUpPopupView v)) return;
            v.Columns.Clear();
            foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(DataSource)) v.Columns.Add(new LookUpColumnInfo(p.Name, p.Name));
        }
        protected internal override BaseEdit CreateEditor() => new GridLookUpEdit();
    }

    public class LookUpPopupView
    {
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
    }

    public class RepositoryItemSearchLookUpEdit : RepositoryItemGridLookUpEdit
    {
        public bool ShowClearButton { get; set; } = true;
        protected internal override BaseEdit CreateEditor() => new SearchLookUpEdit();
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public RepositoryItemCheckEdit() { }
        public string Caption { get => caption; set { caption = value; Changed(); } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        public StyleIndeterminate NullStyle { get; set; }
        public CheckStyles CheckStyle { get; set; }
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
        protected internal override BaseEdit CreateEditor() => new CheckEdit();
    }

    public class RepositoryItemToggleSwitch : RepositoryItemCheckEdit
    {
        public string OnText { get; set; } = "On";
        public string OffText { get; set; } = "Off";
        public bool ShowText { get; set; } = true;
        protected internal override BaseEdit CreateEditor() => new ToggleSwitch();
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        int columns; RadioGroupItemsLayout layout;
        public RepositoryItemRadioGroup() { Items.Changed = Changed; }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public int Columns { get => columns; set { columns = value; Changed(); } }
        public RadioGroupItemsLayout ItemsLayout { get => layout; set { layout = value; Changed(); } }
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object s) => SelectedIndexChanged?.Invoke(s, EventArgs.Empty);
        public override string GetDisplayText(object editValue)
        {
            int i = Items.GetItemIndexByValue(editValue);
            return i >= 0 ? Items[i].Description : base.GetDisplayText(editValue);
        }
        protected internal override BaseEdit CreateEditor() => new RadioGroup();
    }

    public class RepositoryItemCalcEdit : RepositoryItemPopupBase
    {
        public int Precision { get; set; } = 6;
        public bool ShowCloseButton { get; set; }
        protected internal override BaseEdit CreateEditor() => new CalcEdit();
    }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemDateEdit() { }
        /// <summary>
        /// Typed here as RepositoryItemDateEdit, whereas DevExpress gives time-editor settings
        /// (RepositoryItemTimeEdit); the object is made on first read and then kept.
        /// </summary>
        public RepositoryItemDateEdit CalendarTimeProperties => calendar ??= new RepositoryItemDateEdit(0);
        RepositoryItemDateEdit calendar;
        RepositoryItemDateEdit(int inner) { }
        public DateTime MinValue { get; set; }
        public DateTime MaxValue { get; set; }
        public DefaultBoolean ShowWeekNumbers { get; set; }
        public bool AllowWeekNumbers { get; set; }
        protected internal override BaseEdit CreateEditor() => new DateEdit();
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public DefaultBoolean WordWrap { get; set; }
        public bool AcceptsReturn { get; set; } = true;
        public bool AcceptsTab { get; set; }
        protected internal override BaseEdit CreateEditor() => new MemoEdit();
    }

    public class RepositoryItemMemoExEdit : RepositoryItemPopupBase
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool WordWrap { get; set; } = true;
        protected internal override BaseEdit CreateEditor() => new MemoExEdit();
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; Changed(); } }
        public override string GetDisplayText(object editValue) => "";
        protected internal override BaseEdit CreateEditor() => new PictureEdit();
    }

    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemPopupBase
    {
        object dataSource; string valueMember = "", displayMember = "";
        public RepositoryItemCheckedComboBoxEdit() { Items.Changed = Changed; }
        public CheckedListBoxItemCollection Items { get; } = new CheckedListBoxItemCollection();
        /// <summary>
        /// With a data source present, setting DataSource, ValueMember or DisplayMember clears
        /// Items and refills it from the rows, dropping items added by hand; DevExpress keeps
        /// data-source items out of Items and hands them out through GetItems, which in this stub
        /// just returns Items.
        /// </summary>
        public object DataSource { get => dataSource; set { dataSource = value; FillFromSource(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; FillFromSource(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; FillFromSource(); } }
        public string SelectAllItemCaption { get; set; } = "(Select All)";
        public bool SelectAllItemVisible { get; set; } = true;
        public char SeparatorChar { get; set; } = ',';
        public bool AllowMultiSelect { get; set; }
        public int DropDownRows { get; set; } = 7;
        public bool IncrementalSearch { get; set; }
        public bool ShowToolTipForTrimmedText { get; set; }
        public bool ItemAutoHeight { get; set; }
        public DefaultBoolean ForceUpdateEditValue { get; set; }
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
        protected internal override BaseEdit CreateEditor() => new CheckedComboBoxEdit();
    }

    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase
    {
        public PopupContainerControl PopupControl { get; set; }
        public event QueryResultValueEventHandler QueryResultValue;
        internal object RaiseQueryResultValue(object s, object v) { var a = new QueryResultValueEventArgs { Value = v }; QueryResultValue?.Invoke(s, a); return a.Value; }
        protected internal override BaseEdit CreateEditor() => new PopupContainerEdit();
    }
}
