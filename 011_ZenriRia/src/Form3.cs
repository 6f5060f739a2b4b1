/*
 * Shows a Telerik grid bound at load time to a two-row in-memory table, next to a Janus grid and a
 * multi-column combo box that are set up only in InitializeComponent. The grid's designer columns
 * bind by FieldName to the Name and ID columns that the Load handler creates, so renaming either
 * side breaks the binding. ID feeds both a rating column and a text column.
 */
#region

using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using AxInterop.Crystal;
using IDM.Classes;
using IDM.Classes.Datasets;
using Janus.Windows.GridEX;
using Telerik.WinControls.UI;

#endregion

namespace ZenriRia
{
    public partial class Form3 : Form
    {
        private RadGroupBox radGroupBox1;
        private GridEX gridBasket;
        private RadGridView radGridView1;
        private RadMultiColumnComboBox radMultiColumnComboBox1;
        private System.ComponentModel.IContainer components = null;

        public Form3()
        {
            InitializeComponent();
            // Load runs after InitializeComponent has added the bound columns, so the table binds
            // to them.
            Load +=Form3_Load;

        }

        

        private void Form3_Load(object sender, EventArgs e)
        {
           var table=new DataTable();
            table.Columns.Add("Name");
            // ID is Int32, so the rating column bound to it receives numbers and not strings.
            table.Columns.Add("ID",typeof(Int32));
            table.Rows.Add("ali",23);
            table.Rows.Add("hasan",56);
            radGridView1.DataSource = table;

        }

        private void radGridView1_CellBeginEdit(object sender, GridViewCellCancelEventArgs e)
        {
            // The as cast gives null for any other editor type, such as a text editor, so only
            // drop-down editors are changed.
            RadDropDownListEditor editor = radGridView1.ActiveEditor as RadDropDownListEditor;
            if (editor != null)
            {
                editor.EditorElement.StretchVertically = false;
                editor.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList;
                editor.DropDownSizingMode = Telerik.WinControls.UI.SizingMode.UpDownAndRightBottom;
            }

        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            GridViewTextBoxColumn gridViewTextBoxColumn1 = new GridViewTextBoxColumn();
            GridViewRatingColumn gridViewRatingColumn1 = new GridViewRatingColumn();
            GridViewTextBoxColumn gridViewTextBoxColumn2 = new GridViewTextBoxColumn();
            GridEXLayout gridEXLayout1 = new GridEXLayout();
            GridViewTextBoxColumn gridViewTextBoxColumn3 = new GridViewTextBoxColumn();
            GridViewTextBoxColumn gridViewTextBoxColumn4 = new GridViewTextBoxColumn();
            GridViewTextBoxColumn gridViewTextBoxColumn5 = new GridViewTextBoxColumn();
            GridViewTextBoxColumn gridViewTextBoxColumn6 = new GridViewTextBoxColumn();
            Telerik.WinControls.Data.SortDescriptor sortDescriptor1 = new Telerik.WinControls.Data.SortDescriptor();
            this.radGroupBox1 = new RadGroupBox();
            this.radGridView1 = new RadGridView();
            this.gridBasket = new GridEX();
            this.radMultiColumnComboBox1 = new RadMultiColumnComboBox();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radGridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGridView1.MasterTemplate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radMultiColumnComboBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radMultiColumnComboBox1.EditorControl)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radMultiColumnComboBox1.EditorControl.MasterTemplate)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = AccessibleRole.Window;
            this.radGroupBox1.BackColor = Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radMultiColumnComboBox1);
            this.radGroupBox1.Controls.Add(this.radGridView1);
            this.radGroupBox1.Dock = DockStyle.Left;
            this.radGroupBox1.Font = new Font("Tahoma", 8.25F);
            this.radGroupBox1.FooterVisibility = Telerik.WinControls.ElementVisibility.Visible;
            this.radGroupBox1.GroupBoxStyle = RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new Size(740, 434);
            this.radGroupBox1.TabIndex = 19;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "Breeze";
            // 
            // radGridView1
            // 
            this.radGridView1.Location = new Point(39, 40);
            gridViewTextBoxColumn1.FieldName = "Name";
            gridViewTextBoxColumn1.HeaderText = "column1";
            gridViewTextBoxColumn1.Name = "column1";
            gridViewRatingColumn1.FieldName = "ID";
            gridViewRatingColumn1.HeaderText = "درصد";
            gridViewRatingColumn1.Name = "column2";
            gridViewRatingColumn1.Width = 102;
            gridViewTextBoxColumn2.FieldName = "ID";
            gridViewTextBoxColumn2.HeaderText = "column5";
            gridViewTextBoxColumn2.Name = "ProgressBar";
            this.radGridView1.MasterTemplate.Columns.AddRange(new GridViewDataColumn[] {
            gridViewTextBoxColumn1,
            gridViewRatingColumn1,
            gridViewTextBoxColumn2});
            this.radGridView1.Name = "radGridView1";
            this.radGridView1.Size = new Size(546, 113);
            this.radGridView1.TabIndex = 0;
            this.radGridView1.Text = "radGridView1";
            this.radGridView1.CellFormatting += new CellFormattingEventHandler(this.radGridView1_CellFormatting);
            this.radGridView1.CellBeginEdit += new GridViewCellCancelEventHandler(this.radGridView1_CellBeginEdit);
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = InheritableBoolean.False;
            this.gridBasket.AlternatingColors = true;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = SystemColors.GradientInactiveCaption;
            gridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>";
            this.gridBasket.DesignTimeLayout = gridEXLayout1;
            this.gridBasket.Dock = DockStyle.Fill;
            this.gridBasket.Font = new Font("Tahoma", 9F);
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new Point(740, 0);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.Size = new Size(0, 434);
            this.gridBasket.TabIndex = 21;
            this.gridBasket.TotalRow = InheritableBoolean.True;
            // 
            // radMultiColumnComboBox1.NestedRadGridView
            // 
            this.radMultiColumnComboBox1.EditorControl.BackColor = SystemColors.Window;
            this.radMultiColumnComboBox1.EditorControl.Cursor = Cursors.Default;
            this.radMultiColumnComboBox1.EditorControl.Font = new Font("Microsoft Sans Serif", 8.25F);
            this.radMultiColumnComboBox1.EditorControl.ForeColor = SystemColors.ControlText;
            this.radMultiColumnComboBox1.EditorControl.ImeMode = ImeMode.NoControl;
            this.radMultiColumnComboBox1.EditorControl.Location = new Point(0, 0);
            // 
            // 
            // 
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.AllowAddNewRow = false;
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.AllowCellContextMenu = false;
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.AllowColumnChooser = false;
            gridViewTextBoxColumn3.EnableExpressionEditor = false;
            gridViewTextBoxColumn3.HeaderText = "column1";
            gridViewTextBoxColumn3.Name = "column1";
            gridViewTextBoxColumn3.SortOrder = RadSortOrder.Descending;
            gridViewTextBoxColumn4.EnableExpressionEditor = false;
            gridViewTextBoxColumn4.HeaderText = "column2";
            gridViewTextBoxColumn4.Name = "column2";
            gridViewTextBoxColumn5.EnableExpressionEditor = false;
            gridViewTextBoxColumn5.HeaderText = "column3";
            gridViewTextBoxColumn5.Name = "column3";
            gridViewTextBoxColumn6.EnableExpressionEditor = false;
            gridViewTextBoxColumn6.HeaderText = "column4";
            gridViewTextBoxColumn6.Name = "column4";
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.Columns.AddRange(new GridViewDataColumn[] {
            gridViewTextBoxColumn3,
            gridViewTextBoxColumn4,
            gridViewTextBoxColumn5,
            gridViewTextBoxColumn6});
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.EnableGrouping = false;
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.ShowFilteringRow = false;
            sortDescriptor1.Direction = System.ComponentModel.ListSortDirection.Descending;
            sortDescriptor1.PropertyName = "column1";
            this.radMultiColumnComboBox1.EditorControl.MasterTemplate.SortDescriptors.AddRange(new Telerik.WinControls.Data.SortDescriptor[] {
            sortDescriptor1});
            this.radMultiColumnComboBox1.EditorControl.Name = "NestedRadGridView";
            this.radMultiColumnComboBox1.EditorControl.ReadOnly = true;
            this.radMultiColumnComboBox1.EditorControl.RightToLeft = RightToLeft.No;
            this.radMultiColumnComboBox1.EditorControl.ShowGroupPanel = false;
            this.radMultiColumnComboBox1.EditorControl.Size = new Size(240, 150);
            this.radMultiColumnComboBox1.EditorControl.TabIndex = 0;
            // 
            // radMultiColumnComboBox1
            // 
            this.radMultiColumnComboBox1.Location = new Point(149, 172);
            this.radMultiColumnComboBox1.Name = "radMultiColumnComboBox1";
            this.radMultiColumnComboBox1.Size = new Size(387, 20);
            this.radMultiColumnComboBox1.TabIndex = 1;
            this.radMultiColumnComboBox1.TabStop = false;
            this.radMultiColumnComboBox1.Text = "radMultiColumnComboBox1";
            // 
            // Form3
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(740, 434);
            this.Controls.Add(this.gridBasket);
            this.Controls.Add(this.radGroupBox1);
            this.Name = "Form3";
            this.Text = "Form3";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radGridView1.MasterTemplate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radMultiColumnComboBox1.EditorControl.MasterTemplate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radMultiColumnComboBox1.EditorControl)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radMultiColumnComboBox1)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
