// The layout of FrmFactReturnEntry (its designer file was not shipped): filters and the invoice pick on top, the invoice lines in the middle with its free goods and banned goods beside them, the return lines and return prizes below.
namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmFactReturnEntry
    {
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox { Dock = System.Windows.Forms.DockStyle.Top, Height = 118, Text = "انتخاب فاکتور" };
            label3 = new System.Windows.Forms.Label { Text = "مرکز توزیع:", AutoSize = true };
            ucDS = new UCSelector { Name = "ucDS", TableName = UCSelector.TableMainName.Distribution };
            label1 = new System.Windows.Forms.Label { Text = "مشتری:", AutoSize = true };
            ucCustomer = new UCSelector { Name = "ucCustomer", TableName = UCSelector.TableMainName.Customer };
            label4 = new System.Windows.Forms.Label { Text = "شماره فاکتور:", AutoSize = true };
            txtFactNo = new System.Windows.Forms.TextBox { Width = 80 };
            label5 = new System.Windows.Forms.Label { Text = "شماره حواله:", AutoSize = true };
            txtRDNo = new System.Windows.Forms.TextBox { Width = 80 };
            chkThisYear = new System.Windows.Forms.CheckBox { Text = "سال جاری", AutoSize = true, Checked = true };
            label2 = new System.Windows.Forms.Label { Text = "فاکتور:", AutoSize = true };
            cmbFact = new System.Windows.Forms.ComboBox { Width = 260, DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, ValueMember = "FactNo", DisplayMember = "DisplayMember" };
            cmbTypr = new System.Windows.Forms.Label { Text = "نوع برگشت:", AutoSize = true };
            cmbType = new System.Windows.Forms.ComboBox { Width = 160, DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList };
            label6 = new System.Windows.Forms.Label { Text = "شرح:", AutoSize = true };
            txtDesc = new System.Windows.Forms.TextBox { Width = 300 };
            btnCheck = new Telerik.WinControls.UI.RadButton { Text = "بررسی", Width = 90 };
            btnOk = new Telerik.WinControls.UI.RadButton { Text = "ثبت", Width = 90 };
            radButton7 = new Telerik.WinControls.UI.RadButton { Text = "انصراف", Width = 90 };
            System.Windows.Forms.FlowLayoutPanel row1 = new System.Windows.Forms.FlowLayoutPanel { Dock = System.Windows.Forms.DockStyle.Top, Height = 32 };
            System.Windows.Forms.FlowLayoutPanel row2 = new System.Windows.Forms.FlowLayoutPanel { Dock = System.Windows.Forms.DockStyle.Top, Height = 32 };
            System.Windows.Forms.FlowLayoutPanel row3 = new System.Windows.Forms.FlowLayoutPanel { Dock = System.Windows.Forms.DockStyle.Top, Height = 32 };
            row1.Controls.AddRange(new System.Windows.Forms.Control[] { label3, ucDS, label1, ucCustomer });
            row2.Controls.AddRange(new System.Windows.Forms.Control[] { label4, txtFactNo, label5, txtRDNo, chkThisYear, label2, cmbFact });
            row3.Controls.AddRange(new System.Windows.Forms.Control[] { cmbTypr, cmbType, label6, txtDesc, btnCheck, btnOk, radButton7 });
            radGroupBox1.Controls.AddRange(new System.Windows.Forms.Control[] { row3, row2, row1 });

            contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(components);
            برگشتکلToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem { Text = "برگشت کل" };
            contextMenuStrip1.Items.Add(برگشتکلToolStripMenuItem);
            gridFactProd = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill, ContextMenuStrip = contextMenuStrip1 };
            radCollapsiblePanel1 = new Telerik.WinControls.UI.RadCollapsiblePanel { Dock = System.Windows.Forms.DockStyle.Left, Width = 300, HeaderText = "جوایز فاکتور" };
            gridFactPro = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radCollapsiblePanel1.PanelContainer.Controls.Add(gridFactPro);
            radCollapsiblePanel2 = new Telerik.WinControls.UI.RadCollapsiblePanel { Dock = System.Windows.Forms.DockStyle.Left, Width = 250, HeaderText = "کالاهای ممنوع البرگشت" };
            gridFactProhabit = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radCollapsiblePanel2.PanelContainer.Controls.Add(gridFactProhabit);

            radPageView1 = new Telerik.WinControls.UI.RadPageView { Dock = System.Windows.Forms.DockStyle.Bottom, Height = 220 };
            radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage { Text = "اقلام برگشتی" };
            gridBasket = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radPageViewPage1.Controls.Add(gridBasket);
            radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage { Text = "جوایز برگشتی" };
            gridEX1 = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radPageViewPage2.Controls.Add(gridEX1);
            radPageView1.Controls.Add(radPageViewPage1);
            radPageView1.Controls.Add(radPageViewPage2);

            btnCheck.Click += btnCheck_Click;
            btnOk.Click += btnOk_Click;
            radButton7.Click += radButton7_Click;
            cmbFact.SelectedIndexChanged += cmbFact_SelectedIndexChanged;
            txtFactNo.KeyDown += txtFactNo_KeyDown;
            txtRDNo.KeyDown += txtRDNo_KeyDown;
            ucCustomer.IDChange += ucCustomer_IDChange;
            ucDS.IDChange += ucDS_IDChange;
            gridBasket.LinkClicked += gridBasket_LinkClicked;
            gridFactProd.RowDoubleClick += gridFactProd_RowDoubleClick;
            برگشتکلToolStripMenuItem.Click += برگشتکلToolStripMenuItem_Click;

            Controls.Add(gridFactProd);
            Controls.Add(radCollapsiblePanel2);
            Controls.Add(radCollapsiblePanel1);
            Controls.Add(radPageView1);
            Controls.Add(radGroupBox1);
            ClientSize = new System.Drawing.Size(1100, 680);
            RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "ثبت برگشت از فروش";
        }
    }
}
