// Stand-in for DevExpress.XtraLayout, DevExpress.XtraSplashScreen, DevExpress.Xpo and DevExpress.DataAccess: only the members the parts call.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraLayout.Utils
{
    public struct Padding
    {
        public Padding(int all) : this(all, all, all, all) { }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get => Left; set => Left = Right = Top = Bottom = value; }
        public static Padding Empty => new Padding(0);
    }
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }
}

namespace DevExpress.XtraLayout
{

    public class BaseLayoutItem : Component, ISupportInitialize
    {
        public string Name { get; set; }
        public string Text { get; set; } = "";
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public Size TextSize { get; set; }
        public Locations TextLocation { get; set; }
        public Utils.Padding Padding { get; set; }
        public Utils.Padding Spacing { get; set; }
        public Utils.LayoutVisibility Visibility { get; set; }
        public object Tag { get; set; }
        public int Width { get => Size.Width; set => Size = new Size(value, Size.Height); }
        public int Height { get => Size.Height; set => Size = new Size(Size.Width, value); }
        public LayoutGroup Parent { get; internal set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        public Control Control { get; set; }
    }

    public class OptionsItemText
    {
        public int TextToControlDistance { get; set; }
    }

    public class LayoutItemCollection : List<BaseLayoutItem>
    {
        internal LayoutGroup Owner;
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) { i.Parent = Owner; Add(i); } }
    }

    public class LayoutGroup : BaseLayoutItem
    {
        public LayoutGroup() { Items.Owner = this; }
        public LayoutItemCollection Items { get; } = new LayoutItemCollection();
        public GroupElementLocation HeaderButtonsLocation { get; set; }
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        public bool Expanded { get; set; } = true;
        public LayoutControlItem AddItem(string text, Control control) { var i = new LayoutControlItem { Text = text, Control = control, Parent = this }; Items.Add(i); return i; }
    }
    public class LayoutControlGroup : LayoutGroup { }
}

namespace DevExpress.XtraSplashScreen
{
    public class SplashScreenManager : Component { }
}

namespace DevExpress.Xpo
{
    public static class XpoDefault
    {
        public static string ConnectionString { get; set; }
    }
    public class XPDataView : Component, ISupportInitialize
    {
        public XPDataView() { }
        public XPDataView(IContainer c) { c?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
    }
    // Runs SQL on the default connection (XpoDefault.ConnectionString) through SqlClient.
    public class UnitOfWork : Component, ISupportInitialize
    {
        public UnitOfWork() { }
        public UnitOfWork(IContainer c) { c?.Add(this); }
        public bool? IsObjectModifiedOnNonPersistentPropertyChange { get; set; }
        public bool TrackPropertiesModifications { get; set; }
        public string ConnectionString { get; set; }
        public DB.SelectedData ExecuteQuery(string sql)
        {
            // Each call opens and closes its own SqlConnection and reads every result set into
            // memory, so the connection string in use must be one SqlClient accepts; DevExpress
            // XPO instead runs the query through the session's data layer and its provider.
            using (var cn = new System.Data.SqlClient.SqlConnection(ConnectionString ?? XpoDefault.ConnectionString))
            using (var cmd = new System.Data.SqlClient.SqlCommand(sql, cn))
            {
                cn.Open();
                var sets = new List<DB.SelectStatementResult>();
                using (var r = cmd.ExecuteReader())
                    do
                    {
                        var rows = new List<DB.SelectStatementResultRow>();
                        while (r.Read()) { var v = new object[r.FieldCount]; r.GetValues(v); rows.Add(new DB.SelectStatementResultRow(v)); }
                        sets.Add(new DB.SelectStatementResult(rows.ToArray()));
                    } while (r.NextResult());
                return new DB.SelectedData(sets.ToArray());
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.Xpo.DB
{
    public class SelectStatementResultRow
    {
        public SelectStatementResultRow(object[] values) { Values = values; }
        public object[] Values { get; }
    }
    public class SelectStatementResult
    {
        public SelectStatementResult(SelectStatementResultRow[] rows) { Rows = rows; }
        public SelectStatementResultRow[] Rows { get; }
    }
    public class SelectedData
    {
        public SelectedData(SelectStatementResult[] resultSet) { ResultSet = resultSet; }
        public SelectStatementResult[] ResultSet { get; }
    }
}

namespace DevExpress.DataAccess
{
    public enum DocumentLoadingBehavior { Prompt, LoadSafely, LoadAsIs }
}
namespace DevExpress.DataAccess.Excel
{
    public class ExcelDataSource : Component
    {
        public string Name { get; set; }
        public string FileName { get; set; }
    }
}
