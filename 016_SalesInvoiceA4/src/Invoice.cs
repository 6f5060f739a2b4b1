/*
 * Builds an A4 sales or return-sales invoice preview from a DataTable and, for sales, records a
 * print once printing ends. The constructor does all the work. Mode 1 loads the rows twice through
 * DataInvoice.LoadData with selectors 1 and 2, renders each list into its own SalesInvoice, and
 * merges their pages into one report. Mode 2 does the same with RetSalesInvoice, and any other
 * Mode shows nothing. The invoice number and date from the first loaded row are kept in fields so
 * the EndPrint handler can pass them to InvoiceBiz.UpdateFactorPrintCount.
 */
using System;
using System.Collections.Generic;
using DevExpress.XtraReports.UI;
using SalesInvoice.Biz.Model;
using SalesInvoice.Biz;

namespace SalesInvoiceA4
{
    public class Invoice
    {
        /// <summary>
        /// These are set only in Mode 1, which is the only path that attaches the EndPrint handler
        /// that reads them.
        /// </summary>
        int? factNo = 0, factDate = 0;
        public Invoice(System.Data.DataTable dt, int Mode, string companyName)
        {
            global::SalesInvoiceA4.DataInvoice obj = new DataInvoice();
            if (Mode == 1)
            {
                SalesInvoice report = new SalesInvoice();
                SalesInvoice myReport1 = new SalesInvoice();
                List<InvoiceItems> myLst1 = obj.LoadData(dt, companyName, 1);
                // Indexing [0] needs LoadData to return at least one row; an empty list throws
                // here before any preview opens.
                factNo = myLst1[0].FactNo;
                factDate = myLst1[0].FactDate;
                myReport1.DataSource = myLst1;
                myReport1.CreateDocument();

                SalesInvoice myReport2 = new SalesInvoice();
                myReport2.DataSource = obj.LoadData(dt, companyName, 2);
                myReport2.CreateDocument();

                SalesInvoice myReport3 = new SalesInvoice();
                // Pages are merged by index: with two-page copies the order is copy 1 page 0, copy
                // 2 page 0, copy 1 page 1, copy 2 page 1. The loop length follows the first copy,
                // and each empty catch skips a page index that a copy lacks.
                for (int i = 0; i < myReport1.Pages.Count; i++)
                {
                    try
                    {
                        report.Pages.Add(myReport1.Pages[i]);
                    }
                    catch
                    { }
                    try
                    {
                        report.Pages.Add(myReport2.Pages[i]);
                    }
                    catch
                    { }
                    try
                    {
                        report.Pages.Add(myReport3.Pages[i]);
                    }
                    catch
                    { }
                }
                // The handler is attached before ShowPreview, so printing from the preview window
                // triggers the print-count update.
                report.PrintingSystem.EndPrint += new EventHandler(PrintingSystem_EndPrint);
                ReportPrintTool printTool = new ReportPrintTool(report);
                printTool.ShowPreview();
            }
            else if (Mode == 2)
            {
                #region retsale

                SalesInvoice retReport = new SalesInvoice();
                List<InvoiceItems> rt1 = obj.LoadData(dt, companyName, 1);
                RetSalesInvoice myRetReport1 = new RetSalesInvoice();
                myRetReport1.DataSource = rt1;
                myRetReport1.CreateDocument();

                RetSalesInvoice myRetReport2 = new RetSalesInvoice();
                myRetReport2.DataSource = obj.LoadData(dt, companyName, 2);
                myRetReport2.CreateDocument();

                RetSalesInvoice myRetReport3 = new RetSalesInvoice();
                for (int i = 0; i < myRetReport1.Pages.Count; i++)
                {
                    try
                    {
                        retReport.Pages.Add(myRetReport1.Pages[i]);
                    }
                    catch
                    { }
                    try
                    {
                        retReport.Pages.Add(myRetReport2.Pages[i]);
                    }
                    catch
                    { }
                    try
                    {
                        retReport.Pages.Add(myRetReport3.Pages[i]);
                    }
                    catch
                    { }
                }
                ReportPrintTool printTool = new ReportPrintTool(retReport);
                printTool.ShowPreview();
                #endregion retsale
            }
        }

        private void PrintingSystem_EndPrint(object sender, EventArgs e)
        {
            InvoiceBiz invoiceBiz = new InvoiceBiz();
            invoiceBiz.UpdateFactorPrintCount(factNo, factDate);
        }


        public void Main() { 

        }

    }
}
