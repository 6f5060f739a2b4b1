// Stand-in for ComponentOne C1.Win.C1Ribbon: ribbon, tabs, groups, items and status bar, shown with WinForms tool strips.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Ribbon
{
    public enum VisualStyle { Custom, Office2007Blue, Office2007Black, Office2007Silver, Office2010Blue, Office2010Black, Office2010Silver, Windows7, System }
    public enum RibbonComboBoxStyle { DropDown, DropDownList }
    public enum DropDownAlignment { Default, Left, Right }

    public class ChangingCollection<T> : Collection<T>
    {
        internal Action Changed;
        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); Changed?.Invoke(); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
        public void AddRange(T[] items) { foreach (var i in items) Add(i); }
    }

    public class RibbonItemCollection : ChangingCollection<RibbonItem>
    {
        public void Add(string text) => Add(new RibbonButton(text));
    }

    public class RibbonItem : Component
    {
        internal readonly ToolStripItem Tsi;
        Image small, large;
        protected RibbonItem(ToolStripItem t) { Tsi = t; t.Click += (s, e) => OnClick(e); }
        public string Name { get => Tsi.Name; set => Tsi.Name = value; }
        public virtual string Text { get => Tsi.Text; set => Tsi.Text = value; }
        public bool Enabled { get => Tsi.Enabled; set => Tsi.Enabled = value; }
        public bool Visible { get => Tsi.Available; set => Tsi.Available = value; }
        public string ToolTip { get => Tsi.ToolTipText; set => Tsi.ToolTipText = value; }
        public object Tag { get; set; }
        public Font Font { get => Tsi.Font; set => Tsi.Font = value; }
        public Color ForeColor { get => Tsi.ForeColor; set => Tsi.ForeColor = value; }
        public Color BackColor { get => Tsi.BackColor; set => Tsi.BackColor = value; }
        public Image SmallImage { get => small; set { small = value; Tsi.Image = large ?? small; } }
        public Image LargeImage { get => large; set { large = value; Tsi.Image = large ?? small; if (large != null) Tsi.TextImageRelation = TextImageRelation.ImageAboveText; } }
        public event EventHandler Click;
        protected virtual void OnClick(EventArgs e) => Click?.Invoke(this, e);
        public void PerformClick() => Tsi.PerformClick();
    }

    public class RibbonButton : RibbonItem
    {
        public RibbonButton() : base(new ToolStripButton()) { }
        public RibbonButton(string text) : this() { Text = text; }
        public RibbonButton(string text, Image image) : this(text) { SmallImage = image; }
    }

    public class RibbonLabel : RibbonItem
    {
        public RibbonLabel() : base(new ToolStripLabel()) { }
        public RibbonLabel(string text) : this() { Text = text; }
    }

    public class RibbonSeparator : RibbonItem
    {
        public RibbonSeparator() : base(new ToolStripSeparator()) { }
    }

    public class RibbonCheckBox : RibbonItem
    {
        public RibbonCheckBox() : base(new ToolStripButton { CheckOnClick = true })
        { ((ToolStripButton)Tsi).CheckedChanged += (s, e) => CheckedChanged?.Invoke(this, e); }
        public bool Checked { get => ((ToolStripButton)Tsi).Checked; set => ((ToolStripButton)Tsi).Checked = value; }
        public event EventHandler CheckedChanged;
    }

    // A control placed on the ribbon.
    public class RibbonControlHost : RibbonItem
    {
        public RibbonControlHost(Control c) : base(new ToolStripControlHost(c)) { }
        public Control Control => ((ToolStripControlHost)Tsi).Control;
        public override string Text { get => Control.Text; set => Control.Text = value; }
    }

    public class RibbonTextBox : RibbonItem
    {
        public RibbonTextBox() : base(new ToolStripTextBox()) { }
        public override string Text { get => Tsi.Text; set => Tsi.Text = value; }
        /// <summary>
        /// Label, LabelWidth and the inner and outer colours are only stored, so no label appears
        /// beside the box, unlike the library's text box, which draws its label.
        /// </summary>
        public string Label { get; set; }
        public int LabelWidth { get; set; }
        public int TextAreaWidth { get => ((ToolStripTextBox)Tsi).Width; set => ((ToolStripTextBox)Tsi).Width = value; }
        public Color ForeColorInner { get; set; }
        public Color ForeColorOuter { get; set; }
        public Color ForeColorTextBox { get => ForeColor; set => ForeColor = value; }
        public event EventHandler TextChanged { add => Tsi.TextChanged += value; remove => Tsi.TextChanged -= value; }
    }

    public class RibbonComboBox : RibbonItem
    {
        ToolStripComboBox Cb => (ToolStripComboBox)Tsi;
        public RibbonComboBox() : base(new ToolStripComboBox())
        {
            Items.Changed = () => { Cb.Items.Clear(); foreach (var i in Items) Cb.Items.Add(i.Text); };
            // ChangeCommitted fires with SelectedIndexChanged on every index change, including
            // ones set from code, while the library raises it only when the user commits a change.
            Cb.SelectedIndexChanged += (s, e) => { SelectedIndexChanged?.Invoke(this, e); ChangeCommitted?.Invoke(this, e); };
            Cb.TextChanged += (s, e) => TextChanged?.Invoke(this, e);
        }
        public RibbonItemCollection Items { get; } = new RibbonItemCollection();
        public RibbonComboBoxStyle DropDownStyle
        {
            get => Cb.DropDownStyle == ComboBoxStyle.DropDownList ? RibbonComboBoxStyle.DropDownList : RibbonComboBoxStyle.DropDown;
            set => Cb.DropDownStyle = value == RibbonComboBoxStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
        }
        public int SelectedIndex { get => Cb.SelectedIndex; set => Cb.SelectedIndex = value; }
        public RibbonItem SelectedItem => SelectedIndex < 0 ? null : Items[SelectedIndex];
        /// <summary>
        /// Label, DropDownAlign and the extra colours are only stored and change nothing on screen,
        /// whereas the library shows the label and applies them.
        /// </summary>
        public string Label { get; set; }
        public int TextAreaWidth { get => Cb.Width; set => Cb.Width = value; }
        public DropDownAlignment DropDownAlign { get; set; }
        public Color ForeColorInner { get; set; }
        public Color ForeColorMenuItem { get; set; }
        public event EventHandler ChangeCommitted, SelectedIndexChanged, TextChanged;
    }

    public class RibbonMenu : RibbonItem
    {
        public RibbonMenu() : base(new ToolStripDropDownButton())
        {
            Items.Changed = () => { var d = ((ToolStripDropDownButton)Tsi).DropDownItems; d.Clear(); foreach (var i in Items) d.Add(i.Tsi); };
        }
        public RibbonItemCollection Items { get; } = new RibbonItemCollection();
    }

    public class RibbonApplicationMenu : RibbonMenu
    {
        public RibbonApplicationMenu()
        {
            Text = "\u2630";
            Action a = () => { var d = ((ToolStripDropDownButton)Tsi).DropDownItems; d.Clear(); foreach (var i in LeftPaneItems) d.Add(i.Tsi); foreach (var i in BottomPaneItems) d.Add(i.Tsi); };
            LeftPaneItems.Changed = a; BottomPaneItems.Changed = a;
        }
        public RibbonItemCollection LeftPaneItems => Items;
        public RibbonItemCollection BottomPaneItems { get; } = new RibbonItemCollection();
        public C1Ribbon Ribbon { get; internal set; }
        /// <summary>
        /// Win7Look and DropDownWidth are only stored; the menu opens as a plain drop-down listing
        /// the left pane items and then the bottom pane items.
        /// </summary>
        public bool Win7Look { get; set; }
        public int DropDownWidth { get; set; }
    }

    public class RibbonToolBar : Component
    {
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        public RibbonItemCollection Items { get; } = new RibbonItemCollection();
    }
    /// <summary>
    /// The quick access toolbar and the other toolbar holders only keep their items: the ribbon
    /// never shows any of them, whereas the library draws these toolbars.
    /// </summary>
    public class RibbonQat : RibbonToolBar { public bool BelowRibbon { get; set; } }
    public class RibbonConfigToolBar : RibbonToolBar { }
    public class RibbonTopToolBar : RibbonToolBar { }
    public class RibbonBottomToolBar : RibbonToolBar { }

    public class RibbonGroup : Component
    {
        internal RibbonTab Tab;
        public RibbonGroup() { Items.Changed = () => Tab?.Ribbon?.Rebuild(); }
        public string Name { get; set; }
        /// <summary>
        /// Group captions are only stored; the body separates groups with a plain separator and no
        /// caption, whereas the library labels each group.
        /// </summary>
        public string Text { get; set; }
        public bool Visible { get; set; } = true;
        public RibbonItemCollection Items { get; } = new RibbonItemCollection();
    }

    public class RibbonTab : Component
    {
        internal C1Ribbon Ribbon;
        internal readonly ToolStripButton Head = new ToolStripButton();
        public RibbonTab()
        {
            Groups.Changed = () => { foreach (var g in Groups) g.Tab = this; Ribbon?.Rebuild(); };
            Head.Click += (s, e) => { if (Ribbon != null) Ribbon.SelectedTab = this; };
        }
        public string Name { get; set; }
        public string Text { get => Head.Text; set => Head.Text = value; }
        public bool Visible { get => Head.Available; set => Head.Available = value; }
        public bool Enabled { get => Head.Enabled; set => Head.Enabled = value; }
        public object Tag { get; set; }
        public ChangingCollection<RibbonGroup> Groups { get; } = new ChangingCollection<RibbonGroup>();
        public bool Selected { get => Ribbon != null && Ribbon.SelectedTab == this; set { if (value && Ribbon != null) Ribbon.SelectedTab = this; } }
    }

    // The ribbon: a strip of tab heads above a strip with the selected tab's groups.
    public class C1Ribbon : Control, ISupportInitialize
    {
        readonly ToolStrip heads = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        readonly ToolStrip body = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, ImageScalingSize = new Size(32, 32), LayoutStyle = ToolStripLayoutStyle.Flow, AutoSize = false };
        RibbonTab selected; bool init, minimized; RibbonApplicationMenu appMenu;
        public C1Ribbon()
        {
            Dock = DockStyle.Top;
            Controls.Add(body); Controls.Add(heads);
            Tabs.Changed = Rebuild;
        }
        public ChangingCollection<RibbonTab> Tabs { get; } = new ChangingCollection<RibbonTab>();
        public RibbonTab SelectedTab { get => selected; set { selected = value; Rebuild(); } }
        public int SelectedTabIndex { get => Tabs.IndexOf(selected); set => SelectedTab = Tabs[value]; }
        public bool Minimized { get => minimized; set { minimized = value; body.Visible = !value; Height = 0; } }
        public RibbonApplicationMenu ApplicationMenuHolder { get => appMenu; set { appMenu = value; if (value != null) value.Ribbon = this; Rebuild(); } }
        public RibbonConfigToolBar ConfigToolBarHolder { get; set; }
        public RibbonQat QatHolder { get; set; }
        public RibbonTopToolBar TopToolBarHolder { get; set; }
        public RibbonBottomToolBar BottomToolBarHolder { get; set; }
        /// <summary>
        /// VisualStyle here, on C1RibbonForm and on C1StatusBar is only stored and never changes
        /// how anything looks, unlike the library, which restyles the control.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public void BeginInit() => init = true;
        public void EndInit() { init = false; Rebuild(); }
        // The height the groups' buttons take when they flow over the given width, so Bottom is where the MDI area starts.
        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
        {
            int h = 60;
            base.SetBoundsCore(x, y, width, Height, specified);
            body.PerformLayout();
            foreach (ToolStripItem i in body.Items) if (i.Available) h = Math.Max(h, i.Bounds.Bottom + body.Padding.Bottom + 2);
            body.Height = h;
            base.SetBoundsCore(x, y, width, heads.Height + (minimized ? 0 : h), specified);
        }

        internal void Rebuild()
        {
            if (init) return;
            heads.Items.Clear();
            if (appMenu != null) heads.Items.Add(appMenu.Tsi);
            foreach (var t in Tabs) { t.Ribbon = this; heads.Items.Add(t.Head); }
            if (selected == null || !Tabs.Contains(selected)) selected = Tabs.Count > 0 ? Tabs[0] : null;
            foreach (var t in Tabs) t.Head.Checked = t == selected;
            body.Items.Clear();
            if (selected == null) return;
            foreach (var g in selected.Groups)
            {
                g.Tab = selected;
                if (!g.Visible) continue;
                if (body.Items.Count > 0) body.Items.Add(new ToolStripSeparator());
                foreach (var i in g.Items) body.Items.Add(i.Tsi);
            }
            Height = 0;
        }
    }

    public class C1RibbonForm : Form
    {
        public System.Drawing.Font CaptionFont { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleHolder { get; set; }
    }

    // The status bar: left pane items, a spring, then right pane items.
    public class C1StatusBar : StatusStrip, ISupportInitialize
    {
        readonly ToolStripStatusLabel spring = new ToolStripStatusLabel { Spring = true };
        public C1StatusBar()
        {
            LeftPaneItems.Changed = Rebuild; RightPaneItems.Changed = Rebuild;
        }
        public RibbonItemCollection LeftPaneItems { get; } = new RibbonItemCollection();
        public RibbonItemCollection RightPaneItems { get; } = new RibbonItemCollection();
        /// <summary>
        /// RightPaneWidth is only stored; the spring label takes the free space, so the right pane
        /// is as wide as its items.
        /// </summary>
        public int RightPaneWidth { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
        void Rebuild()
        {
            Items.Clear();
            foreach (var i in LeftPaneItems) Items.Add(i.Tsi);
            Items.Add(spring);
            foreach (var i in RightPaneItems) Items.Add(i.Tsi);
        }
    }
}
