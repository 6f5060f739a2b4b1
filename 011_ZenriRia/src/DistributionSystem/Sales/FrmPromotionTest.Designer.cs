// The layout of FrmPromotionTest (its designer file was not shipped): product search and list on the left, promotion status and choice on top, the test basket and its prizes below.
namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmPromotionTest
    {
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox { Dock = System.Windows.Forms.DockStyle.Top, Height = 56, Text = "بخشنامه" };
            rdbActive = new System.Windows.Forms.RadioButton { Text = "بخشنامه های فعال", AutoSize = true, Checked = true };
            radioButton2 = new System.Windows.Forms.RadioButton { Text = "بخشنامه های آزمایشی", AutoSize = true };
            checkBox1 = new System.Windows.Forms.CheckBox { Text = "فقط بخشنامه:", AutoSize = true };
            cmbPro = new System.Windows.Forms.ComboBox { Width = 260, DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, Enabled = false };
            radButton1 = new Telerik.WinControls.UI.RadButton { Text = "سبد جدید", Width = 90 };
            radButton7 = new Telerik.WinControls.UI.RadButton { Text = "خروج", Width = 90 };
            System.Windows.Forms.FlowLayoutPanel top = new System.Windows.Forms.FlowLayoutPanel { Dock = System.Windows.Forms.DockStyle.Fill };
            top.Controls.AddRange(new System.Windows.Forms.Control[] { rdbActive, radioButton2, checkBox1, cmbPro, radButton1, radButton7 });
            radGroupBox1.Controls.Add(top);

            radGroupBox2 = new Telerik.WinControls.UI.RadGroupBox { Dock = System.Windows.Forms.DockStyle.Right, Width = 380, Text = "کالاها" };
            radPanel1 = new Telerik.WinControls.UI.RadPanel { Dock = System.Windows.Forms.DockStyle.Top, Height = 30 };
            label4 = new System.Windows.Forms.Label { Text = "کد:", AutoSize = true };
            radTextBox1 = new Telerik.WinControls.UI.RadTextBox { Width = 80 };
            label5 = new System.Windows.Forms.Label { Text = "نام:", AutoSize = true };
            radTextBox2 = new Telerik.WinControls.UI.RadTextBox { Width = 160 };
            System.Windows.Forms.FlowLayoutPanel search = new System.Windows.Forms.FlowLayoutPanel { Dock = System.Windows.Forms.DockStyle.Fill };
            search.Controls.AddRange(new System.Windows.Forms.Control[] { label4, radTextBox1, label5, radTextBox2 });
            radPanel1.Controls.Add(search);
            gridProd = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radGroupBox2.Controls.Add(gridProd);
            radGroupBox2.Controls.Add(radPanel1);

            radPageView1 = new Telerik.WinControls.UI.RadPageView { Dock = System.Windows.Forms.DockStyle.Fill };
            radPageViewPage1 = new Telerik.WinControls.UI.RadPageViewPage { Text = "سبد سفارش" };
            gridBasket = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radPageViewPage1.Controls.Add(gridBasket);
            radPageViewPage2 = new Telerik.WinControls.UI.RadPageViewPage { Text = "جوایز" };
            gridEX1 = new Janus.Windows.GridEX.GridEX { Dock = System.Windows.Forms.DockStyle.Fill };
            radPageViewPage2.Controls.Add(gridEX1);
            radPageView1.Controls.Add(radPageViewPage1);
            radPageView1.Controls.Add(radPageViewPage2);

            radButton1.Click += radButton1_Click;
            radButton7.Click += radButton7_Click;
            checkBox1.CheckedChanged += checkBox1_CheckedChanged;
            cmbPro.SelectedIndexChanged += cmbPro_SelectedIndexChanged;
            radTextBox1.TextChanged += radTextBox1_TextChanged;
            radTextBox2.TextChanged += radTextBox2_TextChanged;
            gridProd.DoubleClick += gridProd_DoubleClick;
            gridProd.RowDoubleClick += gridProd_RowDoubleClick;
            gridBasket.LinkClicked += gridBasket_LinkClicked;

            Controls.Add(radPageView1);
            Controls.Add(radGroupBox2);
            Controls.Add(radGroupBox1);
            ClientSize = new System.Drawing.Size(1100, 640);
            RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            RightToLeftLayout = true;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "آزمایش جوایز و تخفیفات";
        }
    }
}
