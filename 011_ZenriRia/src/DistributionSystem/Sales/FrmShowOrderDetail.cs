/*
 * Shows one approved customer order in two top-level tabs: the approved lines with live stock and
 * their promotions, and the original request those lines point back to, with its own promotions.
 * The caller sets the header labels through the setter-only properties and must set orderid, Fy
 * and InvCode before the form is shown. All loading happens in FrmShowOrderDetail_Shown, which
 * runs four SQL queries in order. The id read by the first query feeds the third and fourth.
 * Clicking a positive BlockAmount in either upper grid opens FrmShowBlockQty for that good and
 * warehouse.
 */
using System;
using System.Data;
using System.Windows.Forms;
using ZenriRia.DistributionSystem.Reports.Sales;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmShowOrderDetail : Form
    {
        /// <summary>
        /// InitializeComponent must run before any property setter below, because the setters write
        /// straight into labels it creates.
        /// </summary>
        public FrmShowOrderDetail()
        {
            InitializeComponent();
            // Load is wired here and Shown in the designer; the Load handler is empty, so all data
            // comes from the Shown handler.
            Load += FrmShowOrderDetail_Load;
        }

        /// <summary>
        /// Shown reads orderid, Fy and InvCode when building its queries, and InvCode is also
        /// passed to FrmShowBlockQty, so these must be assigned before the form is displayed.
        /// </summary>
        public int orderid { get; set; }
        public int RDBaseNo { get; set; }
        public string OrderDate { get; set; }
        public string InvCode { get; set; }
        public string Fy { get; set; }
        public int BaseDate { get; set; }

        /// <summary>
        /// These header values are write-only: each setter puts the text directly into its label,
        /// so the labels show ". . ." until a caller assigns them.
        /// </summary>
        public string DSID
        {
            set { lblDSID.Text = value; }
        }

        public string DSName
        {
            set { lblDSName.Text = value; }
        }

        public string Customer
        {
            set { lblCustID.Text = value; }
        }

        public string CustomerName
        {
            set { lblCustName.Text = value; }
        }

        public string VisitorID
        {
            set { lblVisitorID.Text = value; }
        }

        public string VisitorName
        {
            set { lblVisitorName.Text = value; }
        }

        /// <summary>
        /// Wraps a value as a T-SQL string literal by doubling embedded quotes, so ab'c becomes
        /// 'ab''c'; null becomes the empty literal ''.
        /// </summary>
        private static string SqlLiteral(string value)
        {
            return "'" + (value ?? string.Empty).Replace("'", "''") + "'";
        }

        private void FrmShowOrderDetail_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Both exit buttons, one on each top-level tab, just close the form.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// GetValue reads the grid's current row, and the dialog opens only for the BlockAmount
        /// link when that amount is above zero, so a zero block is ignored.
        /// </summary>
        private void gridBasket_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            if (e.Column == null)
                return;
            if (e.Column.DataMember == "BlockAmount")
            {
                if (decimal.Parse(gridBasket.GetValue("BlockAmount").ToString()) > 0)
                {
                    var f = new FrmShowBlockQty
                    {
                        GoodCode = gridBasket.GetValue("GoodCode").ToString(),
                        InvCode = InvCode
                    };
                    f.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Same behaviour for the promotion grid; rial discount rows carry GoodCode '--', match no
        /// stock row and get BlockAmount 0, so their link opens nothing.
        /// </summary>
        private void gridEX1_LinkClicked(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            if (e.Column == null)
                return;
            if (e.Column.DataMember == "BlockAmount")
            {
                if (decimal.Parse(gridEX1.GetValue("BlockAmount").ToString()) > 0)
                {
                    var f = new FrmShowBlockQty
                    {
                        GoodCode = gridEX1.GetValue("GoodCode").ToString(),
                        InvCode = InvCode
                    };
                    f.ShowDialog();
                }
            }
        }


        private void radButton1_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Runs after the form is first displayed, so the window is visible while the blocking
        /// queries run.
        /// </summary>
        private void FrmShowOrderDetail_Shown(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            // DoEvents lets the wait cursor and the freshly shown form paint before the queries
            // start.
            Application.DoEvents();
            // Local table for the basket grid; its column names must match the layout stored for
            // gridBasket.
            var gdt = new DataTable();
            gdt.Columns.Add("GoodCode", typeof (string));
            gdt.Columns.Add("GoodName", typeof (string));
            gdt.Columns.Add("ProdQty", typeof (decimal));
            gdt.Columns.Add("ProdPrice", typeof (decimal));
            gdt.Columns.Add("SumPrice", typeof (decimal));
            gdt.Columns.Add("ItemDesc1", typeof (int));
            gdt.Columns.Add("ItemDesc4", typeof (decimal));
            gdt.Columns.Add("Stock", typeof (int));
            gdt.Columns.Add("BlockAmount", typeof (decimal));
            gdt.Columns.Add("Delete", typeof (string));

            var dt = new DataTable();
            dt.Columns.Add("ProductID", typeof (string));
            dt.Columns.Add("ProdQty", typeof (decimal));
            dt.Columns.Add("ProdPrice", typeof (decimal));

            var gdt3 = new DataTable();
            gdt3.Columns.Add("GoodCode");
            gdt3.Columns.Add("GoodName");
            gdt3.Columns.Add("ProQty");
            gdt3.Columns.Add("ProAmount");
            gdt3.Columns.Add("ProPayment");
            gdt3.Columns.Add("PrizeDetailID");
            Application.DoEvents();
            // Stays "0" when the first query returns no rows, so the third and fourth queries then
            // filter on id 0.
            var OkOrderID = "0";
            // Approved lines (type 1801) for this orderid, with stock and blocked amounts summed
            // per good from I_Stock_batchOverInv for year Fy, warehouse InvCode and today's date.
            // The inner join drops any good with no stock row.
            var dt4 = Utility.DataAdapter("" +
                                          "\r\nDECLARE @BaseDate VARCHAR(10)=(SELECT    dbo.SDateN(GETDATE()));" +
                                          "\r\nSELECT t1.GoodCode,g.GoodName,BaseidGRDB," +
                                          "t2.StrDate,cast (t1.Amount as bigint)Amount,t1.Fee,t1.Amount*t1.Fee sumprice,isnull(t1.ItemDesc1,0)ItemDesc1,isnull(t1.ItemDesc3,0)" +
                                          "ItemDesc3,isnull(t1.ItemDesc4,0)ItemDesc4" +
                                          "\r\n,isnull(s.stock,0)Stock,isnull(s.BlockAmount,0)BlockAmount" +
                                          "\r\n FROM dbo.GoodRDBase t1 INNER JOIN  dbo.GRDBHeader t2 ON t2.TypeNo = t1.TypeNo AND t2.FinancYear = t1.FinancYear AND t2.RDBaseNo = t1.RDBaseNo" +
                                          "\r\n INNER JOIN dbo.Good g ON g.GoodCode=t1.GoodCode" +
                                          "" +
                                          "\r\ninner join" +
                                          " (select invcode,goodcode,sum(stock)stock ,sum(BlockAmount)BlockAmount" +
                                          " from dbo.I_Stock_batchOverInv(" + SqlLiteral(Fy) + ", @BaseDate," + SqlLiteral(InvCode) + ")\r\n" +
                                          "group by invcode,goodcode)s\r\n" +
                                          "on s.goodcode=t1.goodcode" +
                                          "\r\n WHERE t2.idGRDB=" + orderid + "  and t2.typeno=1801 ");
            // Every returned row comes from the same header, so the first row supplies the
            // approval date and the id of the request that was approved.
            if (dt4.Rows.Count > 0)
            {
                lblOkOrderDate.Text = dt4.Rows[0]["StrDate"].ToString();
                OkOrderID = dt4.Rows[0]["BaseidGRDB"].ToString();
                for (var i = 0; i < dt4.Rows.Count; i++)
                {
                    var dr = gdt.NewRow();
                    dr["GoodCode"] = dt4.Rows[i]["GoodCode"].ToString();
                    dr["GoodName"] = dt4.Rows[i]["GoodName"].ToString();
                    dr["ProdQty"] = dt4.Rows[i]["Amount"].ToString();
                    dr["ProdPrice"] = decimal.Parse(dt4.Rows[i]["Fee"].ToString());
                    dr["SumPrice"] = decimal.Parse(dt4.Rows[i]["sumprice"].ToString());
                    dr["ItemDesc1"] = dt4.Rows[i]["ItemDesc1"].ToString();
                    dr["ItemDesc4"] = decimal.Parse(dt4.Rows[i]["ItemDesc4"].ToString());
                    dr["Stock"] = dt4.Rows[i]["Stock"].ToString();
                    dr["BlockAmount"] = decimal.Parse(dt4.Rows[i]["BlockAmount"].ToString());
                    // Fixed label text shown in the Delete column of each row.
                    dr["Delete"] = "حذف";
                    gdt.Rows.Add(dr);
                }
            }
            gridBasket.DataSource = gdt;
            // Promotions recorded against the approved order (OrderOkID = orderid) that are not
            // yet on an invoice (factno null or -1), grouped per good and kept only when the
            // summed amount or quantity is positive. A null good becomes the '--' rial discount
            // row. Stock is left-joined, and ProQtyPrice is the latest price from GetLastGPrice
            // times the quantity.
            var dt2 = Utility.DataAdapter("" +
                                          "\r\nDECLARE @BaseDate VARCHAR(10)=(SELECT    dbo.SDateN(GETDATE()));" +
                                          "\r\nselect t1.*,isnull(s.stock,0)Stock,isnull(s.BlockAmount,0)BlockAmount" +
                                          "\r\n,isnull(GPT.Psprice,0)*isnull(t1.ProQty,0) ProQtyPrice from (" +
                                          "\r\nSELECT  isnull(g.GoodCode,'--')GoodCode,isnull(g.GoodName,N'تخفیف ریالی')GoodName," +
                                          "\r\nisnull(sum(ProAmount),0) ProAmount, isnull(sum(ProQty),0) ProQty" +
                                          "\r\n" +
                                          "\r\nFROM            S_SalesPromotion t1 left outer join dbo.Good g ON g.GoodCode=t1.GoodCode " +
                                          "\r\n" +
                                          "\r\nWHERE OrderOkID=" +orderid + "  and (factno is null or factno=-1)  group by g.GoodCode,g.GoodName having isnull(sum(ProAmount),0) >0 or isnull(sum(ProQty),0)>0) t1" +
                                          "\r\n            left outer join " +
                                          "\r\n(select invcode,goodcode,sum(stock)stock ,sum(BlockAmount)BlockAmount " +
                                          "\r\nfrom dbo.I_Stock_batchOverInv(" + SqlLiteral(Fy) + ", @BaseDate," + SqlLiteral(InvCode) + ")" +
                                          "\r\ngroup by invcode,goodcode)s on s.goodcode=t1.goodcode" +
                                          "\r\nLEFT OUTER JOIN dbo.GetLastGPrice(@BaseDate)" +
                                          "\r\n                                AS GPT ON t1.GoodCode = GPT.GoodCode  " +
                                          "\r\n");
            gridEX1.DataSource = dt2;
            // Lines of the original request (type 1805) whose header id is OkOrderID.
            var dt3 = Utility.DataAdapter("" +
                                          "\r\nDECLARE @BaseDate VARCHAR(10)=(SELECT    dbo.SDateN(GETDATE()));" +
                                          "\r\nSELECT t1.GoodCode,g.GoodName,t2.StrDate," +
                                          "t2.RDBaseNo,cast (t1.Amount as bigint)ProdQty,t1.Fee ProdPrice,t1.Amount*t1.Fee sumprice,isnull(t1.ItemDesc1,0)ItemDesc1,isnull(t1.ItemDesc3,0)" +
                                          "ItemDesc3,isnull(t1.ItemDesc4,0)ItemDesc4" +
                                          "\r\n FROM dbo.GoodRDBase t1 INNER JOIN  dbo.GRDBHeader t2 ON t2.TypeNo = t1.TypeNo AND t2.FinancYear = t1.FinancYear AND t2.RDBaseNo = t1.RDBaseNo" +
                                          "\r\n INNER JOIN dbo.Good g ON g.GoodCode=t1.GoodCode" +
                                          "\r\n WHERE t2.idGRDB=" + OkOrderID + " and t2.typeno=1805 ");
            // With no matching request, the date and number labels keep ". . ." and gridOrder is
            // left unbound.
            if (dt3.Rows.Count > 0)
            {
                lblOrderDate.Text = dt3.Rows[0]["StrDate"].ToString();
                lblRdNo.Text = dt3.Rows[0]["RDBaseNo"].ToString();
                gridOrder.DataSource = dt3;
            }
            // Unbilled promotions of the original request, grouped and filtered as in the second
            // query but without stock or price.
            var dt5 = Utility.DataAdapter("" +
                                         "\r\nDECLARE @BaseDate VARCHAR(10)=(SELECT    dbo.SDateN(GETDATE()));" +
                                         "\r\nselect t1.* from (" +
                                         "\r\nSELECT  isnull(g.GoodCode,'--')GoodCode,isnull(g.GoodName,N'تخفیف ریالی')GoodName," +
                                         "\r\nisnull(sum(ProAmount),0) ProAmount, isnull(sum(ProQty),0) ProQty" +
                                         "\r\n" +
                                         "\r\nFROM            S_SalesPromotion t1 left outer join dbo.Good g ON g.GoodCode=t1.GoodCode " +
                                         "\r\n" +
                                         "\r\nWHERE OrderID=" + OkOrderID + " and   (factno is null or factno=-1)  group by g.GoodCode,g.GoodName having isnull(sum(ProAmount),0) >0 or isnull(sum(ProQty),0)>0) t1  ");
            gridProOrder.DataSource = dt5;
            // Restored only after all four queries have bound their grids.
            Cursor = Cursors.Default;
                
        }
       
    }
}
