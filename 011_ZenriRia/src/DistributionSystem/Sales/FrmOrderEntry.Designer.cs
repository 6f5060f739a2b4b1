namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmOrderEntry
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout gridProd_Layout_0 = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX1_Layout_0 = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridBasket_Layout_0 = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridStockExp_Layout_0 = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridStockBatches_Layout_0 = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmOrderEntry));
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.RadPageOrder = new Telerik.WinControls.UI.RadPageView();
            this.radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridEX1 = new Janus.Windows.GridEX.GridEX();
            this.RadPageOrderExpire = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridStockExp = new Janus.Windows.GridEX.GridEX();
            this.RadPageOrderBatches = new Telerik.WinControls.UI.RadPageViewPage();
            this.gridStockBatches = new Janus.Windows.GridEX.GridEX();
            this.radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage();
            this.ucCustomer = new ZenriRia.UCSelector();
            this.ucVisitor = new ZenriRia.UCSelector();
            this.ucDS = new ZenriRia.UCSelector();
            this.gridProd = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.cmbType = new System.Windows.Forms.ComboBox();
            this.cmbTypr = new System.Windows.Forms.Label();
            this.txtDesc = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.radButton1 = new Telerik.WinControls.UI.RadButton();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.radPanel1 = new Telerik.WinControls.UI.RadPanel();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.radTextBox2 = new Telerik.WinControls.UI.RadTextBox();
            this.radTextBox1 = new Telerik.WinControls.UI.RadTextBox();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.RadPageOrder)).BeginInit();
            this.RadPageOrder.SuspendLayout();
            this.radPageViewPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).BeginInit();
            this.RadPageOrderExpire.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridStockExp)).BeginInit();
            this.RadPageOrderBatches.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridStockBatches)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).BeginInit();
            this.radGroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radPanel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radTextBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.radTextBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // btnOk
            // 
            this.btnOk.AccessibleDescription = "";
            this.btnOk.Location = new System.Drawing.Point(1025, 580);
            this.btnOk.Name = "btnOk";
            this.btnOk.ShowToolTip = true;
            this.btnOk.Size = new System.Drawing.Size(58, 24);
            this.btnOk.TabIndex = 65;
            this.btnOk.Text = "  ذخیره";
            this.toolTip1.SetToolTip(this.btnOk, "ذخیره");
            this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
            // 
            // radButton7
            // 
            this.radButton7.AccessibleDescription = "";
            this.radButton7.Location = new System.Drawing.Point(1092, 580);
            this.radButton7.Name = "radButton7";
            this.radButton7.ShowToolTip = true;
            this.radButton7.Size = new System.Drawing.Size(54, 24);
            this.radButton7.TabIndex = 64;
            this.radButton7.Text = "  بستن";
            this.toolTip1.SetToolTip(this.radButton7, "بستن");
            this.radButton7.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // RadPageOrder
            // 
            this.RadPageOrder.Controls.Add(this.radPageViewPage1);
            this.RadPageOrder.Controls.Add(this.RadPageOrderExpire);
            this.RadPageOrder.Controls.Add(this.RadPageOrderBatches);
            this.RadPageOrder.Controls.Add(this.radPageViewPage2);
            this.RadPageOrder.DefaultPage = this.radPageViewPage1;
            this.RadPageOrder.Location = new System.Drawing.Point(11, 173);
            this.RadPageOrder.Name = "RadPageOrder";
            this.RadPageOrder.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.RadPageOrder.SelectedPage = this.RadPageOrderBatches;
            this.RadPageOrder.Size = new System.Drawing.Size(817, 500);
            this.RadPageOrder.TabIndex = 66;
            this.RadPageOrder.ThemeName = "Breeze";
            this.RadPageOrder.SelectedPageChanged += new System.EventHandler(this.radPageView1_SelectedPageChanged);
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.RadPageOrder.GetChildAt(0))).ItemFitMode = Telerik.WinControls.UI.StripViewItemFitMode.Fill;
            ((Telerik.WinControls.UI.RadPageViewStripElement)(this.RadPageOrder.GetChildAt(0))).ItemAlignment = Telerik.WinControls.UI.StripViewItemAlignment.Near;
            // 
            // radPageViewPage1
            // 
            this.radPageViewPage1.Controls.Add(this.gridEX1);
            this.radPageViewPage1.ItemSize = new System.Drawing.SizeF(96.5F, 28F);
            this.radPageViewPage1.Location = new System.Drawing.Point(5, 33);
            this.radPageViewPage1.Name = "radPageViewPage1";
            this.radPageViewPage1.Size = new System.Drawing.Size(807, 462);
            this.radPageViewPage1.Text = "جوایز ثبت شده";
            // 
            // gridEX1
            // 
            this.gridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridEX1.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader;
            this.gridEX1.FrozenColumns = 1;
            this.gridEX1.GroupByBoxVisible = false;
            this.gridEX1.Location = new System.Drawing.Point(3, 3);
            this.gridEX1.Name = "gridEX1";
            this.gridEX1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.gridEX1.Size = new System.Drawing.Size(801, 457);
            this.gridEX1.TabIndex = 0;
            this.gridEX1.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation;
            this.gridEX1.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX1.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            gridEX1_Layout_0.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            gridEX1_Layout_0.IsCurrentLayout = true;
            gridEX1_Layout_0.Key = "Layout0";
            gridEX1_Layout_0.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridEX1_Layout_0.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.gridEX1.Layouts.AddRange(new Janus.Windows.GridEX.GridEXLayout[] {
            gridEX1_Layout_0});
            this.gridEX1.LinkClick = Janus.Windows.GridEX.LinkClick.AllLinkParts;
            this.gridEX1.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection;
            // 
            // RadPageOrderExpire
            // 
            this.RadPageOrderExpire.Controls.Add(this.gridStockExp);
            this.RadPageOrderExpire.ItemSize = new System.Drawing.SizeF(81F, 28F);
            this.RadPageOrderExpire.Location = new System.Drawing.Point(5, 33);
            this.RadPageOrderExpire.Name = "RadPageOrderExpire";
            this.RadPageOrderExpire.Padding = new System.Windows.Forms.Padding(3);
            this.RadPageOrderExpire.Size = new System.Drawing.Size(807, 478);
            this.RadPageOrderExpire.Text = "موجودی و تاریخ انقضا";
            // 
            // gridStockExp
            // 
            this.gridStockExp.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridStockExp.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader;
            this.gridStockExp.GroupByBoxVisible = false;
            this.gridStockExp.Location = new System.Drawing.Point(3, 3);
            this.gridStockExp.Name = "gridStockExp";
            this.gridStockExp.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.gridStockExp.Size = new System.Drawing.Size(801, 473);
            this.gridStockExp.TabIndex = 0;
            this.gridStockExp.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation;
            this.gridStockExp.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridStockExp.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            gridStockExp_Layout_0.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            gridStockExp_Layout_0.IsCurrentLayout = true;
            gridStockExp_Layout_0.Key = "Layout0";
            gridStockExp_Layout_0.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridStockExp_Layout_0.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.gridStockExp.Layouts.AddRange(new Janus.Windows.GridEX.GridEXLayout[] {
            gridStockExp_Layout_0});
            this.gridStockExp.LinkClick = Janus.Windows.GridEX.LinkClick.AllLinkParts;
            this.gridStockExp.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection;
            // 
            // RadPageOrderBatches
            // 
            this.RadPageOrderBatches.Controls.Add(this.gridStockBatches);
            this.RadPageOrderBatches.ItemSize = new System.Drawing.SizeF(69F, 28F);
            this.RadPageOrderBatches.Location = new System.Drawing.Point(5, 33);
            this.RadPageOrderBatches.Name = "RadPageOrderBatches";
            this.RadPageOrderBatches.Padding = new System.Windows.Forms.Padding(3);
            this.RadPageOrderBatches.Size = new System.Drawing.Size(807, 478);
            this.RadPageOrderBatches.Text = "موجودی بسته";
            // 
            // gridStockBatches
            // 
            this.gridStockBatches.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridStockBatches.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader;
            this.gridStockBatches.FrozenColumns = 23;
            this.gridStockBatches.GroupByBoxVisible = false;
            this.gridStockBatches.Location = new System.Drawing.Point(3, 3);
            this.gridStockBatches.Name = "gridStockBatches";
            this.gridStockBatches.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.gridStockBatches.Size = new System.Drawing.Size(801, 473);
            this.gridStockBatches.TabIndex = 0;
            this.gridStockBatches.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation;
            this.gridStockBatches.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridStockBatches.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            gridStockBatches_Layout_0.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            gridStockBatches_Layout_0.IsCurrentLayout = true;
            gridStockBatches_Layout_0.Key = "Layout0";
            gridStockBatches_Layout_0.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridStockBatches_Layout_0.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.gridStockBatches.Layouts.AddRange(new Janus.Windows.GridEX.GridEXLayout[] {
            gridStockBatches_Layout_0});
            this.gridStockBatches.LinkClick = Janus.Windows.GridEX.LinkClick.AllLinkParts;
            this.gridStockBatches.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection;
            // 
            // radPageViewPage2
            // 
            this.radPageViewPage2.ItemSize = new System.Drawing.SizeF(87F, 28F);
            this.radPageViewPage2.Location = new System.Drawing.Point(5, 33);
            this.radPageViewPage2.Name = "radPageViewPage2";
            this.radPageViewPage2.Size = new System.Drawing.Size(807, 478);
            this.radPageViewPage2.Text = "شرایط فرجه";
            // 
            // ucCustomer
            // 
            this.ucCustomer.ID = "";
            this.ucCustomer.Location = new System.Drawing.Point(2, 23);
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TableName = ZenriRia.UCSelector.TableMainName.Customer;
            this.ucCustomer.Value = "";
            this.ucCustomer.IDChange += new System.EventHandler(this.ucCustomer_IDChange);
            // 
            // ucVisitor
            // 
            this.ucVisitor.ID = "";
            this.ucVisitor.Location = new System.Drawing.Point(528, 23);
            this.ucVisitor.Name = "ucVisitor";
            this.ucVisitor.StrWhere = "";
            this.ucVisitor.TableName = ZenriRia.UCSelector.TableMainName.Visitor;
            this.ucVisitor.Value = "";
            // 
            // ucDS
            // 
            this.ucDS.ID = "";
            this.ucDS.Location = new System.Drawing.Point(906, 23);
            this.ucDS.Name = "ucDS";
            this.ucDS.StrWhere = "";
            this.ucDS.TableName = ZenriRia.UCSelector.TableMainName.Distribution;
            this.ucDS.Value = "";
            this.ucDS.IDChange += new System.EventHandler(this.ucDS_IDChange);
            // 
            // gridProd
            // 
            this.gridProd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridProd.AutomaticSort = false;
            this.gridProd.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader;
            this.gridProd.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.DropDown;
            this.gridProd.GroupByBoxVisible = false;
            this.gridProd.Location = new System.Drawing.Point(2, 54);
            this.gridProd.Name = "gridProd";
            this.gridProd.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.gridProd.Size = new System.Drawing.Size(778, 443);
            this.gridProd.TabIndex = 0;
            this.gridProd.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation;
            this.gridProd.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridProd.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            gridProd_Layout_0.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            gridProd_Layout_0.IsCurrentLayout = true;
            gridProd_Layout_0.Key = "Layout0";
            gridProd_Layout_0.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridProd_Layout_0.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.gridProd.Layouts.AddRange(new Janus.Windows.GridEX.GridEXLayout[] {
            gridProd_Layout_0});
            this.gridProd.LinkClick = Janus.Windows.GridEX.LinkClick.AllLinkParts;
            this.gridProd.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection;
            this.gridProd.DoubleClick += new System.EventHandler(this.gridProd_DoubleClick);
            this.gridProd.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridProd_LinkClicked);
            this.gridProd.LoadingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.gridProd_LoadingRow);
            // 
            // radGroupBox2
            // 
            this.radGroupBox2.Controls.Add(this.gridProd);
            this.radGroupBox2.Controls.Add(this.radPanel1);
            this.radGroupBox2.FooterTextAlignment = Telerik.WinControls.UI.RadTextAlignment.Right;
            this.radGroupBox2.HeaderAlignment = Telerik.WinControls.UI.GroupBoxHeaderAlignment.Right;
            this.radGroupBox2.HeaderTextAlignment = Telerik.WinControls.UI.RadTextAlignment.Right;
            this.radGroupBox2.Location = new System.Drawing.Point(834, 1);
            this.radGroupBox2.Name = "radGroupBox2";
            this.radGroupBox2.Size = new System.Drawing.Size(782, 500);
            this.radGroupBox2.TabIndex = 27;
            this.radGroupBox2.Text = "انتخاب کالا";
            ((Telerik.WinControls.Primitives.FillPrimitive)(this.radGroupBox2.GetChildAt(0).GetChildAt(0))).BackColor2 = System.Drawing.Color.White;
            ((Telerik.WinControls.Primitives.FillPrimitive)(this.radGroupBox2.GetChildAt(0).GetChildAt(0))).BackColor3 = System.Drawing.Color.Transparent;
            ((Telerik.WinControls.Primitives.FillPrimitive)(this.radGroupBox2.GetChildAt(0).GetChildAt(0))).BackColor4 = System.Drawing.Color.Transparent;
            // 
            // gridBasket
            // 
            this.gridBasket.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader;
            this.gridBasket.FrozenColumns = 1;
            this.gridBasket.GroupByBoxVisible = false;
            this.gridBasket.Location = new System.Drawing.Point(10, 57);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.gridBasket.Size = new System.Drawing.Size(801, 380);
            this.gridBasket.TabIndex = 0;
            this.gridBasket.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            gridBasket_Layout_0.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            gridBasket_Layout_0.IsCurrentLayout = true;
            gridBasket_Layout_0.Key = "Layout0";
            gridBasket_Layout_0.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            gridBasket_Layout_0.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.gridBasket.Layouts.AddRange(new Janus.Windows.GridEX.GridEXLayout[] {
            gridBasket_Layout_0});
            this.gridBasket.LinkClick = Janus.Windows.GridEX.LinkClick.AllLinkParts;
            this.gridBasket.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection;
            this.gridBasket.LinkClicked += new Janus.Windows.GridEX.ColumnActionEventHandler(this.gridBasket_LinkClicked);
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.Controls.Add(this.cmbType);
            this.radGroupBox1.Controls.Add(this.cmbTypr);
            this.radGroupBox1.Controls.Add(this.txtDesc);
            this.radGroupBox1.Controls.Add(this.label6);
            this.radGroupBox1.Controls.Add(this.radButton1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.FooterTextAlignment = Telerik.WinControls.UI.RadTextAlignment.Right;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.GroupBoxHeaderAlignment.Right;
            this.radGroupBox1.HeaderTextAlignment = Telerik.WinControls.UI.RadTextAlignment.Right;
            this.radGroupBox1.Location = new System.Drawing.Point(9, 1);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1582, 110);
            this.radGroupBox1.TabIndex = 26;
            this.radGroupBox1.Text = "اطلاعات سفارش";
            // 
            // cmbType
            // 
            this.cmbType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cmbType.FormattingEnabled = true;
            this.cmbType.Location = new System.Drawing.Point(1111, 23);
            this.cmbType.Name = "cmbType";
            this.cmbType.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.cmbType.Size = new System.Drawing.Size(180, 21);
            this.cmbType.TabIndex = 67;
            // 
            // cmbTypr
            // 
            this.cmbTypr.AutoSize = true;
            this.cmbTypr.Location = new System.Drawing.Point(1298, 26);
            this.cmbTypr.Name = "cmbTypr";
            this.cmbTypr.Size = new System.Drawing.Size(56, 13);
            this.cmbTypr.TabIndex = 66;
            this.cmbTypr.Text = "نوع سفارش";
            this.cmbTypr.Visible = false;
            // 
            // txtDesc
            // 
            this.txtDesc.Location = new System.Drawing.Point(2, 50);
            this.txtDesc.Multiline = true;
            this.txtDesc.Name = "txtDesc";
            this.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.txtDesc.Size = new System.Drawing.Size(990, 50);
            this.txtDesc.TabIndex = 62;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(992, 51);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(34, 13);
            this.label6.TabIndex = 63;
            this.label6.Text = "توضیح";
            // 
            // radButton1
            // 
            this.radButton1.Image = global::ZenriRia.Properties.Resources.view;
            this.radButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton1.Location = new System.Drawing.Point(1530, 23);
            this.radButton1.Name = "radButton1";
            this.radButton1.ShowToolTip = true;
            this.radButton1.Size = new System.Drawing.Size(46, 19);
            this.radButton1.TabIndex = 42;
            this.radButton1.Click += new System.EventHandler(this.radButton1_Click);
            this.radButton1.GetChildAt(0).GetChildAt(0).GetChildAt(1).GetChildAt(0).ClipDrawing = false;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(1483, 26);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(41, 13);
            this.label2.TabIndex = 21;
            this.label2.Text = "ویزیتور";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(1078, 26);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(34, 13);
            this.label1.TabIndex = 20;
            this.label1.Text = "مشتری";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(868, 26);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(33, 13);
            this.label3.TabIndex = 22;
            this.label3.Text = "مرکز پخش";
            // 
            // radPanel1
            // 
            this.radPanel1.BorderStyle = Telerik.WinControls.Enumerations.BorderStyle.Rectangle;
            this.radPanel1.Controls.Add(this.label4);
            this.radPanel1.Controls.Add(this.label5);
            this.radPanel1.Controls.Add(this.radTextBox2);
            this.radPanel1.Controls.Add(this.radTextBox1);
            this.radPanel1.Location = new System.Drawing.Point(2, 28);
            this.radPanel1.Name = "radPanel1";
            this.radPanel1.Size = new System.Drawing.Size(778, 27);
            this.radPanel1.TabIndex = 1;
            this.radPanel1.Text = "radPanel1";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(700, 6);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(71, 13);
            this.label4.TabIndex = 16;
            this.label4.Text = "فیلتر کد کالا";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(399, 6);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(88, 13);
            this.label5.TabIndex = 17;
            this.label5.Text = "فیلتر نام کالای کالا";
            // 
            // radTextBox2
            // 
            this.radTextBox2.Location = new System.Drawing.Point(280, 4);
            this.radTextBox2.Name = "radTextBox2";
            this.radTextBox2.Size = new System.Drawing.Size(100, 20);
            this.radTextBox2.TabIndex = 1;
            this.radTextBox2.TextChanged += new System.EventHandler(this.radTextBox2_TextChanged);
            // 
            // radTextBox1
            // 
            this.radTextBox1.Location = new System.Drawing.Point(591, 4);
            this.radTextBox1.Name = "radTextBox1";
            this.radTextBox1.Size = new System.Drawing.Size(100, 20);
            this.radTextBox1.MaxLength = 20;
            this.radTextBox1.TabIndex = 0;
            this.radTextBox1.TextChanged += new System.EventHandler(this.radTextBox1_TextChanged);
            this.radTextBox1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.radTextBox1_KeyPress);
            // 
            // FrmOrderEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(1624, 706);
            this.Controls.Add(this.ucDS);
            this.Controls.Add(this.ucVisitor);
            this.Controls.Add(this.ucCustomer);
            this.Controls.Add(this.radGroupBox2);
            this.Controls.Add(this.RadPageOrder);
            this.Controls.Add(this.radButton7);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 10.25F);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "FrmOrderEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.RightToLeftLayout = true;
            this.Text = "ثبت سفارش";
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.RadPageOrder)).EndInit();
            this.RadPageOrder.ResumeLayout(false);
            this.radPageViewPage1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).EndInit();
            this.RadPageOrderExpire.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridStockExp)).EndInit();
            this.RadPageOrderBatches.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridStockBatches)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridProd)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox2)).EndInit();
            this.radGroupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radPanel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radTextBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.radTextBox1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private Telerik.WinControls.UI.RadButton btnOk;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadPageView RadPageOrder;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label3;
        private UCSelector ucVisitor;
        private UCSelector ucCustomer;
        private UCSelector ucDS;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Janus.Windows.GridEX.GridEX gridBasket;
        private Janus.Windows.GridEX.GridEX gridProd;
        private Telerik.WinControls.UI.RadPanel radPanel1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label5;
        private Telerik.WinControls.UI.RadTextBox radTextBox2;
        private Telerik.WinControls.UI.RadTextBox radTextBox1;
        private Janus.Windows.GridEX.GridEX gridEX1;
        private Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox txtDesc;
        private System.Windows.Forms.Label cmbTypr;
        private System.Windows.Forms.ComboBox cmbType;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Telerik.WinControls.UI.RadPageViewPage RadPageOrderExpire;
        private Janus.Windows.GridEX.GridEX gridStockExp;
        private Telerik.WinControls.UI.RadPageViewPage RadPageOrderBatches;
        private Janus.Windows.GridEX.GridEX gridStockBatches;
        private System.Windows.Forms.ToolTip toolTip1;
    }
}
