/*
 * Hosts a WinForms window built from Telerik page-view, menu, group-box and button controls, Janus
 * GridEX grids and UCSelector and IDMCalendar controls, all held in private fields and set up by
 * InitializeComponent in the constructor. Each click handler creates a fresh form from the
 * DistributionSystem Sales or Commercial namespaces. Three of them open it with ShowDialog, which
 * blocks until that window closes. buttonItem2_Click opens the same FrmOrderOKHeader that
 * uiButton3_Click shows modally, but with Show, so it returns at once and both windows stay
 * usable. Dispose releases the component container before the base Form cleans up.
 */
using Janus.Windows.GridEX;
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace ZenriRia
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// The control fields have no initializers, so each holds null until InitializeComponent
        /// assigns it; code that touches a control has to run after the constructor's call.
        /// </summary>
        private Telerik.WinControls.UI.RadPageView radPageView1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage1;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage2;
        private Telerik.WinControls.UI.RadPageViewPage radPageViewPage3;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox1;
        private Telerik.WinControls.UI.RadMenu radMenu1;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem2;
        private Telerik.WinControls.UI.RadMenuItem radMenuItem9;
        private System.Windows.Forms.Label label23;
        private UCSelector ucProd;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox2;
        private Telerik.WinControls.UI.RadPanel radPanel1;
        private Telerik.WinControls.UI.RadCollapsiblePanel radCollapsiblePanel1;
        private GridEX gridDistribut;
        private GridEX gridBatch;
        private System.Windows.Forms.Label lblMandeh;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label lblDistributQty;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label lblStock;
        private System.Windows.Forms.Label label4;
        private Telerik.WinControls.UI.RadButton btnOk;
        private System.Windows.Forms.Label label9;
        private IDMCalendar DistributDate;
        private GridEX gridDistributDoc;
        private Telerik.WinControls.UI.RadMenu radMenu2;
        private Telerik.WinControls.UI.RadMenuItem btnRefreshDoc;
        private Telerik.WinControls.UI.RadMenuItem btnOkDoc;
        private Telerik.WinControls.UI.RadMenuItem btnDeleteDoc;
        private System.Windows.Forms.Label lblPayDay;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label lblBuyRet;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label lblBuy;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label lblMQty;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Label lblInway;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label lblStockQty;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lblUPrice;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label lblSPrice;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label lblBPrice;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.TextBox txtProcessQty;
        private System.Windows.Forms.ComboBox cmbProcessType;
        private System.Windows.Forms.Label label24;
        private Telerik.WinControls.UI.RadButton btnExecute;
        private Telerik.WinControls.UI.RadGroupBox radGroupBox3;
        private Telerik.WinControls.UI.RadButton radButton1;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton radButton2;
        private UCSelector ucSupplier;
        private UCSelector ucSelector1;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label11;
        private IDMCalendar startdate;
        private IDMCalendar enddate;
        private GridEX gridEX1;
        /// <summary>
        /// Starts as null, which is why Dispose checks it before disposing.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public Form1()
        {
            // Must stay the first step, since every control field is null before it runs.
            InitializeComponent();
        }

        /// <summary>
        /// A new FrmOrderTempHeader is built on every click, so nothing from an earlier window is
        /// reused; ShowDialog holds this handler until the user closes it.
        /// </summary>
        private void uiButton1_Click(object sender, EventArgs e)
        {
            DistributionSystem.Sales.FrmOrderTempHeader FrmOrderTempHeader1 = new DistributionSystem.Sales.FrmOrderTempHeader();
            FrmOrderTempHeader1.ShowDialog();
        }

        /// <summary>
        /// Same modal pattern as uiButton1_Click, with the promotion header form from the
        /// Commercial namespace.
        /// </summary>
        private void uiButton2_Click(object sender, EventArgs e)
        {
            DistributionSystem.Commercial.FrmPromotionHeader FrmPromotionHeader1 = new DistributionSystem.Commercial.FrmPromotionHeader();
            FrmPromotionHeader1.ShowDialog();

        }

        private void uiButton3_Click(object sender, EventArgs e)
        {
            DistributionSystem.Sales.FrmOrderOKHeader FrmOrderOKHeader1 = new DistributionSystem.Sales.FrmOrderOKHeader();
            FrmOrderOKHeader1.ShowDialog();
        }

        private void uiButton4_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Show returns immediately, so the user can keep using this window while the order form is
        /// open; each click opens another independent instance.
        /// </summary>
        private void buttonItem2_Click(object sender, EventArgs e)
        {
            DistributionSystem.Sales.FrmOrderOKHeader FrmOrderOKHeader1 = new DistributionSystem.Sales.FrmOrderOKHeader();
            FrmOrderOKHeader1.Show();
        }

        private void gridProd_FormattingRow(object sender, RowLoadEventArgs e)
        {
        }

        /// <summary>
        /// Standard dispose pattern: managed components are released only when disposing is true
        /// (an explicit Dispose call), and base.Dispose always runs last.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
