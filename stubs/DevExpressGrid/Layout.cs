// Stand-in for DevExpress.XtraGrid.Views.Layout (LayoutView and its card template): shown as a table like the grid view.
using System;
using System.Drawing;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Views.Layout
{
    public enum LayoutViewMode { SingleRecord, Row, Column, MultiRow, MultiColumn, Carousel }
    public enum CardsAlignment { Near, Center, Far }
    public class LayoutViewField : DevExpress.XtraLayout.LayoutControlItem { public LayoutViewColumn Column { get; set; } public int EditorPreferredWidth { get; set; } }
    public class LayoutViewCard : DevExpress.XtraLayout.LayoutControlGroup { }
    public class LayoutViewOptionsItemText { public int TextToControlDistance { get; set; } }
    public class LayoutView : ColumnView
    {
        public LayoutView() { } public LayoutView(GridControl g) { GridControl = g; }
        public LayoutViewCard TemplateCard { get; set; }
        public System.Collections.Generic.List<DevExpress.XtraLayout.BaseLayoutItem> HiddenItems { get; } = new HiddenItemList();
        public Size CardMinSize { get; set; } public int CardHorzInterval { get; set; } public int CardVertInterval { get; set; } public string CardCaptionFormat { get; set; }
        public int FocusedCardTopFieldIndex { get; set; }
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        /// <summary>
        /// Always false here, since the empty methods below open no form; in DevExpress,
        /// ShowCustomizationForm opens the layout customization form and this property is then
        /// true.
        /// </summary>
        public bool IsCustomizationMode => false;
        public void ShowCustomizationForm() { } public void HideCustomizationForm() { }
        public LayoutViewOptionsItemText OptionsItemText { get; } = new LayoutViewOptionsItemText();
        /// <summary>
        /// Never raised in this stub; DevExpress raises it when drawing card captions.
        /// </summary>
        public event Events.LayoutViewCustomDrawCardCaptionEventHandler CustomDrawCardCaption;
        internal override GridColumn NewColumn() => new LayoutViewColumn();
        public class HiddenItemList : System.Collections.Generic.List<DevExpress.XtraLayout.BaseLayoutItem> { public void AddRange(DevExpress.XtraLayout.BaseLayoutItem[] items) => base.AddRange(items); }
    }
}
namespace DevExpress.XtraGrid.Views.Layout.Events
{
    public class LayoutViewCustomDrawCardCaptionEventArgs : EventArgs { public int RowHandle { get; set; } public Rectangle CaptionBounds { get; set; } public object Cache { get; set; } public string CardCaption { get; set; } public Rectangle Bounds { get; set; } public Graphics Graphics { get; set; } public bool Handled { get; set; } public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject(); }
    public delegate void LayoutViewCustomDrawCardCaptionEventHandler(object sender, LayoutViewCustomDrawCardCaptionEventArgs e);
}
