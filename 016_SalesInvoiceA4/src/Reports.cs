// The A4 invoice layouts that Invoice prints: a report over the InvoiceItems rows it is given.
using DevExpress.XtraReports.UI;

namespace SalesInvoice.Biz.Model { }

namespace SalesInvoiceA4
{
    public class SalesInvoice : XtraReport
    {
        public SalesInvoice() { Name = "SalesInvoice"; DisplayName = "فاکتور فروش"; RightToLeft = true; }
    }

    public class RetSalesInvoice : XtraReport
    {
        public RetSalesInvoice() { Name = "RetSalesInvoice"; DisplayName = "فاکتور برگشت از فروش"; RightToLeft = true; }
    }
}
