// The layout of FrmSalesManager (its designer file was not shipped): four tabs (requests, approved orders, invoices, sales report), each with its filters, menu and grid; the menu items are wired to the handlers the code has.
using System.Windows.Forms;
using Janus.Windows.GridEX;
using Telerik.WinControls.UI;

namespace ZenriRia
{
    partial class FrmSalesManager
    {
        static Label L(string text) => new Label { Text = text, AutoSize = true, Margin = new Padding(3, 8, 3, 0) };
        static UCSelector U(UCSelector.TableMainName table) => new UCSelector { TableName = table };
        static RadMenuItem M(string text, System.EventHandler click, params RadMenuItem[] items)
        {
            RadMenuItem m = new RadMenuItem(text);
            if (click != null) m.Click += click;
            foreach (RadMenuItem i in items) m.Items.Add(i);
            return m;
        }
        static ToolStripMenuItem T(string text, System.EventHandler click) { ToolStripMenuItem t = new ToolStripMenuItem(text); t.Click += click; return t; }
        static RadPageViewPage Page(string text, RadGroupBox filters, Control menu, Control grid, params Control[] more)
        {
            RadPageViewPage p = new RadPageViewPage { Text = text };
            p.Controls.Add(grid);
            foreach (Control c in more) p.Controls.Add(c);
            if (menu != null) p.Controls.Add(menu);
            p.Controls.Add(filters);
            return p;
        }
        static RadGroupBox Filters(params Control[] controls)
        {
            RadGroupBox g = new RadGroupBox { Dock = DockStyle.Top, Height = 78, Text = "جستجو" };
            FlowLayoutPanel f = new FlowLayoutPanel { Dock = DockStyle.Fill };
            f.Controls.AddRange(controls);
            g.Controls.Add(f);
            return g;
        }

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            donutShape1 = new Telerik.WinControls.Tests.DonutShape();
            DocReport = new AxCrystal.AxCrystalReport { Visible = false };
            axCrystalReport1 = new AxCrystal.AxCrystalReport { Visible = false };
            axCrystalReport2 = new AxCrystal.AxCrystalReport { Visible = false };

            // requests (1805)
            txtOrderID = new TextBox { Width = 70 };
            startdate = new JALNETIXCalendar(); enddate = new JALNETIXCalendar();
            ucDS = U(UCSelector.TableMainName.Distribution); ucCustomer = U(UCSelector.TableMainName.Customer); ucVisitor = U(UCSelector.TableMainName.Visitor);
            radGroupBox1 = Filters(label1 = L("از تاریخ:"), startdate, label2 = L("تا تاریخ:"), enddate, label6 = L("شماره درخواست:"), txtOrderID,
                label3 = L("مرکز توزیع:"), ucDS, label4 = L("مشتری:"), ucCustomer, label5 = L("ویزیتور:"), ucVisitor);
            radMenu1 = new RadMenu();
            radMenu1.Items.AddRange(new ToolStripItem[] {
                radMenuItem1 = M("نمایش", radMenuItem1_Click), radMenuItem2 = M("جدید", radMenuItem2_Click), radMenuItem3 = M("ویرایش", radMenuItem3_Click),
                radMenuItem5 = M("مشاهده", radMenuItem5_Click), radMenuItem4 = M("حذف", radMenuItem4_Click), radMenuItem7 = M("تایید درخواست", radMenuItem7_Click),
                radMenuItem8 = M("چاپ", radMenuItem8_Click), radMenuItem6 = M("اکسل", radMenuItem6_Click), radMenuItem23 = M("جوایز فعال", radMenuItem23_Click),
                radMenuItem24 = M("موجودی مراکز", radMenuItem24_Click), radMenuItem25 = M("کالاهای سهمیه بندی", radMenuItem25_Click), radMenuItem9 = M("خروج", radMenuItem9_Click) });
            gridBasket = new GridEX { Dock = DockStyle.Fill };
            contextMenuStrip2 = new ContextMenuStrip(components);
            contextMenuStrip2.Items.Add(نغییرفونتToolStripMenuItem = T("تغییر فونت", نغییرفونتToolStripMenuItem_Click));
            gridBasket.ContextMenuStrip = contextMenuStrip2;
            gridBasket.LoadingRow += gridBasket_LoadingRow;
            radPageViewPage1 = Page("درخواست های مشتری", radGroupBox1, radMenu1, gridBasket, DocReport);

            // approved orders (1801)
            txtOrderOK = new TextBox { Width = 70 };
            jalnetixCalendar1 = new JALNETIXCalendar(); jalnetixCalendar2 = new JALNETIXCalendar();
            ucDSOK = U(UCSelector.TableMainName.Distribution); ucCustomerOK = U(UCSelector.TableMainName.Customer); ucVisitorOK = U(UCSelector.TableMainName.Visitor); ucProdOrderOK = U(UCSelector.TableMainName.Product);
            radGroupBox2 = Filters(label8 = L("از تاریخ:"), jalnetixCalendar1, label9 = L("تا تاریخ:"), jalnetixCalendar2, label7 = L("شماره سفارش:"), txtOrderOK,
                label10 = L("مرکز توزیع:"), ucDSOK, label11 = L("مشتری:"), ucCustomerOK, label12 = L("ویزیتور:"), ucVisitorOK, label27 = L("کالا:"), ucProdOrderOK);
            radMenu2 = new RadMenu();
            radMenu2.Items.AddRange(new ToolStripItem[] {
                radMenuRetMain = M("نمایش", radMenuRetMain_Click, M("با کنترل اعتبار", radMenuRetEtebar_Click), M("بدون کنترل اعتبار", radMenuRetNoEtebar_Click)),
                radMenuItem11 = M("جزئیات", radMenuItem11_Click), radMenuItem13 = M("صدور فاکتور", radMenuItem13_Click), radMenuItem22 = M("برگشت تایید", radMenuItem22_Click),
                radMenuItem21 = M("حذف تایید", radMenuItem21_Click), radMenuItem14 = M("چاپ", radMenuItem14_Click), radMenuItem12 = M("اکسل", radMenuItem12_Click) });
            gridOkOrder = new GridEX { Dock = DockStyle.Fill };
            // its layout's own columns before the bound ones: the prize choice, the invoice check (Cells[1]) and the payment delay
            gridOkOrder.Columns.AddRange(new DataGridViewColumn[] { new DataGridViewTextBoxColumn { Name = "Jayeze", HeaderText = "جایزه" },
                new DataGridViewCheckBoxColumn { Name = "Check", HeaderText = "انتخاب" }, new DataGridViewTextBoxColumn { Name = "Delay", HeaderText = "مهلت" } });
            contextMenuStrip1 = new ContextMenuStrip(components);
            contextMenuStrip1.Items.AddRange(new ToolStripItem[] {
                صورتوضعیتمشتریToolStripMenuItem = T("صورت وضعیت مشتری", صورتوضعیتمشتریToolStripMenuItem_Click),
                صورتوضعیتویزیتورToolStripMenuItem = T("صورت وضعیت ویزیتور", صورتوضعیتویزیتورToolStripMenuItem_Click),
                کنترلموجودیدرخواستToolStripMenuItem = T("کنترل موجودی درخواست", کنترلموجودیدرخواستToolStripMenuItem_Click),
                محاسبهجوایزباآخرینتغییراتسیستمToolStripMenuItem = T("محاسبه جوایز با آخرین تغییرات سیستم", محاسبهجوایزباآخرینتغییراتسیستمToolStripMenuItem_Click),
                تغییرفونتToolStripMenuItem = T("تغییر فونت", تغییرفونتToolStripMenuItem_Click) });
            gridOkOrder.ContextMenuStrip = contextMenuStrip1;
            gridOkOrder.CellUpdated += gridOkOrder_CellValueChanged;
            gridOkOrder.LinkClicked += gridOkOrder_LinkClicked;
            gridOkOrder.LoadingRow += gridOkOrder_LoadingRow;
            gridOkOrder.RowDoubleClick += gridOkOrder_RowDoubleClick;
            radPageViewPage2 = Page("سفارشات تایید شده", radGroupBox2, radMenu2, gridOkOrder, axCrystalReport1);

            // invoices
            txtFactNo = new TextBox { Width = 70 };
            txtFactNo.KeyDown += txtFactNo_KeyDown;
            txtFactNo.KeyPress += txtFactNo_KeyPress;
            jalnetixCalendar3 = new JALNETIXCalendar(); jalnetixCalendar4 = new JALNETIXCalendar();
            ucDSFact = U(UCSelector.TableMainName.Distribution); ucCustomerFact = U(UCSelector.TableMainName.Customer); ucVisitorFact = U(UCSelector.TableMainName.Visitor); ucFProd = U(UCSelector.TableMainName.Product);
            radGroupBox3 = Filters(label14 = L("از تاریخ:"), jalnetixCalendar3, label15 = L("تا تاریخ:"), jalnetixCalendar4, label13 = L("شماره فاکتور:"), txtFactNo,
                label16 = L("مرکز توزیع:"), ucDSFact, label17 = L("مشتری:"), ucCustomerFact, label18 = L("ویزیتور:"), ucVisitorFact, label26 = L("کالا:"), ucFProd);
            radMenu3 = new RadMenu();
            radMenu3.Items.AddRange(new ToolStripItem[] {
                radMenuItem16 = M("نمایش", radMenuItem16_Click), radMenuItem17 = M("جزئیات", radMenuItem17_Click), radMenuItem19 = M("چاپ فاکتور", radMenuItem19_Click),
                radMenuItem20 = M("چاپ A4", null, radMenuItem26 = M("فاکتور فروش", radMenuItem26_Click), radMenuItem10 = M("مالی ویزیتور", radMenuItem10_Click),
                    M("مالی فروش", radMenuItem33_Click), radMenuItem32 = M("مالی خرید", radMenuItem32_Click)),
                radMenuItem27 = M("خروجی XML", radMenuItem27_Click), radMenuItem18 = M("اکسل", radMenuItem18_Click),
                radMenuItem28 = M("سامانه تیتک", null, radMenuItem29 = M("ارسال حواله ها", radMenuItem29_Click)) });
            gridFact = new GridEX { Dock = DockStyle.Fill };
            contextMenuStrip3 = new ContextMenuStrip(components);
            contextMenuStrip3.Items.Add(تغییرفونتToolStripMenuItem1 = T("تغییر فونت", تغییرفونتToolStripMenuItem1_Click));
            gridFact.ContextMenuStrip = contextMenuStrip3;
            gridFact.LinkClicked += gridFact_LinkClicked;
            progressBar1 = new ProgressBar { Dock = DockStyle.Bottom, Visible = false };
            radPageViewPage3 = Page("فاکتورها", radGroupBox3, radMenu3, gridFact, progressBar1, axCrystalReport2);

            // sales report
            jalnetixCalendar5 = new JALNETIXCalendar(); jalnetixCalendar6 = new JALNETIXCalendar();
            ucDSRpt = U(UCSelector.TableMainName.Distribution); ucCustRpt = U(UCSelector.TableMainName.Customer); ucVisitorRpt = U(UCSelector.TableMainName.Visitor);
            ucSupplier = U(UCSelector.TableMainName.Supplier); ucProd = U(UCSelector.TableMainName.Product);
            rdbFactAll = new RadioButton { Text = "همه", AutoSize = true, Checked = true };
            rdbFact12 = new RadioButton { Text = "فروش", AutoSize = true };
            rdbFact13 = new RadioButton { Text = "برگشت از فروش", AutoSize = true };
            btnOk = new RadButton { Text = "نمایش", Width = 80 };
            radButton1 = new RadButton { Text = "اکسل", Width = 80 };
            btnOk.Click += btnOk_Click;
            radButton1.Click += radButton1_Click;
            radGroupBox4 = Filters(label24 = L("از تاریخ:"), jalnetixCalendar5, label25 = L("تا تاریخ:"), jalnetixCalendar6, label21 = L("مرکز توزیع:"), ucDSRpt,
                label20 = L("مشتری:"), ucCustRpt, label19 = L("ویزیتور:"), ucVisitorRpt, label22 = L("تامین کننده:"), ucSupplier, label23 = L("کالا:"), ucProd,
                rdbFactAll, rdbFact12, rdbFact13, btnOk, radButton1);
            radGroupBox4.Height = 110;
            gridRptSalesDetails = new GridEX { Dock = DockStyle.Fill };
            contextMenuStrip4 = new ContextMenuStrip(components);
            contextMenuStrip4.Items.Add(تغییرفونتToolStripMenuItem2 = T("تغییر فونت", تغییرفونتToolStripMenuItem2_Click));
            gridRptSalesDetails.ContextMenuStrip = contextMenuStrip4;
            gridRptSalesDetails.LinkClicked += gridRptSalesDetails_LinkClicked;
            radPageViewPage4 = Page("گزارش ریز فروش", radGroupBox4, null, gridRptSalesDetails);

            backgroundWorker1 = new System.ComponentModel.BackgroundWorker { WorkerReportsProgress = true };
            backgroundWorker1.DoWork += backgroundWorker1_DoWork;
            backgroundWorker1.ProgressChanged += backgroundWorker1_ProgressChanged;
            backgroundWorker1.RunWorkerCompleted += backgroundWorker1_RunWorkerCompleted;

            radPageView1 = new RadPageView { Dock = DockStyle.Fill };
            radPageView1.Controls.AddRange(new Control[] { radPageViewPage1, radPageViewPage2, radPageViewPage3, radPageViewPage4 });
            Controls.Add(radPageView1);
            ClientSize = new System.Drawing.Size(1200, 700);
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Text = "مدیریت فروش";
        }
    }
}
