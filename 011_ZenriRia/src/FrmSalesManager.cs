/*
 * Runs a sales desk form over four grids: type 1805 requests (gridBasket), type 1801 confirmed
 * requests, where credit is checked and invoices are issued (gridOkOrder), type 12 sales invoices
 * for printing and XML export (gridFact), and a sales-detail report (gridRptSalesDetails). Each
 * load method turns its selectors and date pickers into an SQL string, runs it through
 * Utility.DataAdapter and binds the resulting DataTable. Writes go through stored procedures whose
 * output flag decides whether the grid is reloaded. Queries are limited to the user's allowed
 * distribution centres unless the developer flag is set. FrmSalesManager_Load sets the report
 * folder that later report paths use.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Threading.Tasks;
using System.Windows.Forms;
using System.Xml;
using ZenriRia.Biz;
using ZenriRia.DistributionSystem.Customer;
using ZenriRia.DistributionSystem.Reports.Sales;
using ZenriRia.DistributionSystem.Reports.Stock;
using ZenriRia.DistributionSystem.Sales;
using ZenriRia.BaseForm;
using JMPUB;
using Janus.Windows.GridEX;
using Microsoft.VisualBasic;
using SalesInvoiceA4;
using Telerik.WinControls.Tests;
using Telerik.WinControls.UI;
using ZenriRia.Biz.TTACServiceRefrence;


namespace ZenriRia
{
    public partial class FrmSalesManager : Form
    {
        RadPageView radPageView1;
        RadPageViewPage radPageViewPage1;
        RadPageViewPage radPageViewPage2;
        RadPageViewPage radPageViewPage3;
        RadPageViewPage radPageViewPage4;
        RadGroupBox radGroupBox1;
        RadMenu radMenu1;
        RadMenuItem radMenuItem1;
        RadMenuItem radMenuItem2;
        RadMenuItem radMenuItem3;
        RadMenuItem radMenuItem4;
        RadMenuItem radMenuItem5;
        RadMenuItem radMenuItem6;
        RadMenuItem radMenuItem7;
        RadMenuItem radMenuItem8;
        RadMenuItem radMenuItem9;
        Label label6;
        /// <summary>
        /// Typed request number. When it is not blank, LoadOrder parses it with long.Parse and
        /// filters on RDBaseNo, so non-numeric text throws there.
        /// </summary>
        TextBox txtOrderID;        
        /// <summary>
        /// The three selectors on the request page feed LoadOrder. An ID of "" or "-1" means no
        /// filter. Any other value is placed in the SQL unquoted, as visitor DetailCode2, customer
        /// DetailCode1 or centre InvCode.
        /// </summary>
        UCSelector ucVisitor;
        UCSelector ucCustomer;
        UCSelector ucDS;
        Label label3;
        Label label4;
        Label label5;
        Label label1;
        Label label2;
        /// <summary>
        /// Together with enddate, gives the BaseDate range for LoadOrder. Both dates are converted
        /// by DateConvert.DtoN and placed in the SQL without quotes, so the converted values must
        /// read as numbers.
        /// </summary>
        JALNETIXCalendar startdate;
        JALNETIXCalendar enddate;
        Telerik.WinControls.Themes.Office2010BlueTheme office2010BlueTheme1;
        Telerik.WinControls.Themes.BreezeTheme breezeTheme1;
        /// <summary>
        /// One Crystal report control shared by every print action in the form. Each caller sets
        /// ReportFileName, Connect and SQLQuery before setting Action, so the settings of the last
        /// print stay on the control until the next print replaces them.
        /// </summary>
        public AxCrystal.AxCrystalReport DocReport;
        RadGroupBox radGroupBox2;
        RadMenu radMenu2;
        RadMenuItem radMenuRetMain;
        RadMenuItem radMenuItem11;
        RadMenuItem radMenuItem12;
        RadMenuItem radMenuItem13;
        RadMenuItem radMenuItem14;
        RadMenuItem radMenuItem15;
        Label label7;
        /// <summary>
        /// Request number filter for both confirmed-request loaders. Like txtOrderID, it is parsed
        /// with long.Parse when not blank.
        /// </summary>
        TextBox txtOrderOK;
        UCSelector ucVisitorOK;
        UCSelector ucCustomerOK;
        UCSelector ucDSOK;
        Label label8;
        Label label9;
        Label label10;
        Label label11;
        Label label12;
        /// <summary>
        /// jalnetixCalendar1 and jalnetixCalendar2 bound the BaseDate range for the
        /// confirmed-request queries. The range is applied both inside the GoodRDBaseV sum and on
        /// the GRDBHeader rows.
        /// </summary>
        JALNETIXCalendar jalnetixCalendar1;
        JALNETIXCalendar jalnetixCalendar2;
        public AxCrystal.AxCrystalReport axCrystalReport1;
        RadGroupBox radGroupBox3;
        RadMenuItem radMenuItem16;
        RadMenuItem radMenuItem17;
        RadMenuItem radMenuItem18;
        RadMenuItem radMenuItem19;
        RadMenuItem radMenuItem20;
        Label label13;
        /// <summary>
        /// Invoice number filter for LoadFact. txtFactNo_KeyPress lets only the digits 0 to 9
        /// through, and pressing Enter runs LoadFact when the box is not blank.
        /// </summary>
        TextBox txtFactNo;
        UCSelector ucVisitorFact;
        UCSelector ucCustomerFact;
        UCSelector ucDSFact;
        Label label14;
        Label label15;
        Label label16;
        Label label17;
        Label label18;
        /// <summary>
        /// jalnetixCalendar3 and jalnetixCalendar4 bound both the invoice FactDate and the delivery
        /// document RDDate in LoadFact. Both are converted with DtoN and quoted.
        /// </summary>
        JALNETIXCalendar jalnetixCalendar3;
        JALNETIXCalendar jalnetixCalendar4;
        RadGroupBox radGroupBox4;
        RadButton radButton1;
        public AxCrystal.AxCrystalReport axCrystalReport2;
        /// <summary>
        /// Type choice for btnOk_Click: rdbFact12 limits the report to type 12 and rdbFact13 to
        /// type 13. Any other state, including rdbFactAll, keeps both types.
        /// </summary>
        RadioButton rdbFactAll;
        RadioButton rdbFact13;
        RadioButton rdbFact12;
        UCSelector ucVisitorRpt;
        Label label19;
        UCSelector ucCustRpt;
        UCSelector ucDSRpt;
        Label label20;
        Label label21;
        RadButton radButton7;
        RadButton btnOk;
        /// <summary>
        /// Supplier filter for the sales report, matched against the detail account that
        /// GoodGroup.Capacity points to for the product's group.
        /// </summary>
        UCSelector ucSupplier;
        UCSelector ucProd;
        Label label22;
        Label label23;
        Label label24;
        Label label25;
        /// <summary>
        /// jalnetixCalendar5 and jalnetixCalendar6 give the StrDate range of the sales-detail
        /// report. Unlike the other pages, they are compared as quoted text without DtoN.
        /// </summary>
        JALNETIXCalendar jalnetixCalendar5;
        JALNETIXCalendar jalnetixCalendar6;
        RadMenuItem radMenuItem21;
        RadMenuItem radMenuItem22;
        RadMenuItem radMenuItem23;
        ContextMenuStrip contextMenuStrip1;
        ToolStripMenuItem صورتوضعیتمشتریToolStripMenuItem;
        ToolStripMenuItem صورتوضعیتویزیتورToolStripMenuItem;
        ToolStripMenuItem کنترلموجودیدرخواستToolStripMenuItem;
        RadMenuItem radMenuItem24;
        /// <summary>
        /// Product filter for LoadFact. Its ID is quoted, with any single quote inside it doubled.
        /// </summary>
        UCSelector ucFProd;
        Label label26;
        ContextMenuStrip contextMenuStrip2;
        ToolStripMenuItem نغییرفونتToolStripMenuItem;
        ToolStripMenuItem تغییرفونتToolStripMenuItem;
        ContextMenuStrip contextMenuStrip3;
        ToolStripMenuItem تغییرفونتToolStripMenuItem1;
        ContextMenuStrip contextMenuStrip4;
        ToolStripMenuItem تغییرفونتToolStripMenuItem2;
        DonutShape donutShape1;
        ToolStripMenuItem محاسبهجوایزباآخرینتغییراتسیستمToolStripMenuItem;
        Label label27;
        /// <summary>
        /// Product filter for the confirmed-request loaders. It narrows only the GoodRDBaseV
        /// subquery, so a request appears when at least one of its lines is for that product, and
        /// SumPrice then covers those lines only.
        /// </summary>
        UCSelector ucProdOrderOK;
        RadMenuItem radMenuItem25;
        RadMenuItem radMenuItem26;
        RadMenuItem radMenuItem27;
        RadMenuItem radMenuItem28;
        RadMenuItem radMenuItem29;
        RadMenu radMenu3;
        ToolStripMenuItem تغییرفرجهtoolStripMenuItem1;
        /// <summary>
        /// Shown by radMenuItem29_Click while the background worker runs, and hidden again in
        /// RunWorkerCompleted.
        /// </summary>
        ProgressBar progressBar1;
        BackgroundWorker backgroundWorker1;
        RadMenuItem radMenuItem10;
        RadMenuItem radMenuItem30;
        RadMenuItem radMenuItem31;
        RadMenuItem radMenuItem32;
        /// <summary>
        /// Request grid filled by LoadOrder. Its row actions read idGRDB, RDBaseNo, StrDate,
        /// BaseDate and FinancYear from the current row.
        /// </summary>
        GridEX gridBasket;
        /// <summary>
        /// Confirmed-request grid filled by the two LoadOrderOK methods. The Desc3, Jayeze, Delay
        /// and TGCode cells edited here are read back when radMenuItem13_Click issues invoices.
        /// </summary>
        GridEX gridOkOrder;
        /// <summary>
        /// Result grid of btnOk_Click. Its link columns are handled by
        /// gridRptSalesDetails_LinkClicked.
        /// </summary>
        GridEX gridRptSalesDetails;
        /// <summary>
        /// Invoice grid filled by LoadFact. The printing handlers walk its checked rows, and the
        /// XML export walks all of its rows.
        /// </summary>
        GridEX gridFact;
        IContainer components = null;

        /// <summary>
        /// Builds the designer controls, then attaches FrmSalesManager_Load, which sets up
        /// permissions and the report folder before the user can act.
        /// </summary>
        public FrmSalesManager()
        {
            InitializeComponent();
            this.Load += FrmSalesManager_Load;
        }
        #region --------------------------استاندارد------------------

        /// <summary>
        /// Asks the database function S_Fn_CheckCredit for the credit problems of one request,
        /// passing the request id, the current user code and BaseDate, all unquoted. An empty
        /// answer becomes the marker "^_^", which the row colouring and radMenuItem13_Click read as
        /// no credit problem. Any other text is the problem description itself.
        /// </summary>
        private static string LoadOrderOKEtebarWithOrderId(string IdGRDB,string BaseDate, int _Row, int _Col)
        {
            try
            {
                DataTable dRow = Utility.DataAdapter(" select dbo.S_Fn_CheckCredit(" + IdGRDB + "," + Pub1.MyUserCode + "," + BaseDate + ") as  ErrorDesc");
                // Reads only the first row of the one-column result. Example: the function returns
                // "   ", which trims to "" and gives "^_^". If it returns "limit exceeded", that
                // text is returned as it is.
                string msg = dRow.Rows[0]["ErrorDesc"].ToString().Trim() != "" ? dRow.Rows[0]["ErrorDesc"].ToString().Trim() : "^_^";
                return msg;
               
            }
            catch (System.Exception eR)
            {
                MessageBox.Show("خطا در خواندن اعتبارات ردیفی" + eR.Message);
                // The returned error text differs from "^_^", so callers colour the row red and
                // treat the request as having a credit problem.
                return "خطا در خواندن اعتبارات ردیفی " ;
            }

        }

        /// <summary>
        /// Re-indents an XML string. It parses the text into an XmlDocument, writes it through an
        /// indenting XmlTextWriter into a MemoryStream using UTF-16, rewinds the stream and reads
        /// the text back. Text that is not well-formed raises XmlException, which is swallowed, so
        /// the method then returns an empty string.
        /// </summary>
        public static string PrintXML(string XML)
        {
            var result = "";

            var mStream = new MemoryStream();
            var writer = new XmlTextWriter(mStream, Encoding.Unicode);
            // With no resolver, DTDs and external entities named in the input are not fetched
            // while the document loads.
            var document = new XmlDocument { XmlResolver = null };

            try
            {
                // Load the XmlDocument with the XML.
                document.LoadXml(XML);

                // Indenting comes from the writer, not the document, so it must be set before
                // WriteContentTo runs.
                writer.Formatting = Formatting.Indented;

                // Write the XML into a formatting XmlTextWriter
                document.WriteContentTo(writer);
                // Pushes the writer's buffered text into mStream. Reading the stream before this
                // flush could miss the end of the text.
                writer.Flush();
                mStream.Flush();

                // Have to rewind the MemoryStream in order to read
                // its contents.
                mStream.Position = 0;

                // Read MemoryStream contents into a StreamReader.
                var sReader = new StreamReader(mStream);

                // Extract the text from the StreamReader.
                result = sReader.ReadToEnd();
            }
            catch (XmlException)
            {
            }

            // The streams are closed on both the success path and the XmlException path, because
            // the catch block does not return.
            mStream.Close();
            writer.Close();

            return result;
        }

        #endregion	   

        #region --------------------------عمومی------------------

        /// <summary>
        /// Runs on the worker thread. It fetches a batch of pending documents for the current
        /// Persian-calendar year from TTACBiz, processes the batch in parallel, reports progress,
        /// and fetches the next batch. For each item, headers and detail lines are read, line ids
        /// are cleaned, and each header is sent through one of three paths chosen by
        /// item.ResponseResult. The loop stops when a fetch returns an empty list or the running
        /// count reaches the total from GetFirstDataCount. That count becomes e.Result.
        /// </summary>
        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            // The year is the Persian-calendar year of the current local date. The same expression
            // is used for the batch, the total and each later fetch.
            var list = new TTACBiz().GetFirstDataDisCredits(new PersianCalendar().GetYear(DateTime.Now));
            // At most 15 items are processed at once. Each item creates its own TTACBiz objects,
            // so no TTACBiz instance is shared between threads.
            var paraOptions = new ParallelOptions { MaxDegreeOfParallelism = 15 };
            // If the total is 0, the while condition fails at once and e.Result is 0.
            var count = new TTACBiz().GetFirstDataCount(new PersianCalendar().GetYear(DateTime.Now));
            var index = 0;
            while (list.Count > 0 && index < count)
            {
                // index counts items handed out, not items that succeeded. Example: with count
                // 250, a first batch of 100 reports 100*100/250 = 40 percent, a second batch
                // reports 80, and a third reports 120, which ProgressChanged does not apply to the
                // bar.
                index += list.Count;
                backgroundWorker1.ReportProgress((index * 100) / count);
                // Items of a batch run concurrently, so code inside the lambda must not depend on
                // item order. An exception in one item is caught for that item alone, and the
                // other items keep running.
                Parallel.ForEach(list, paraOptions, item =>
                {
                    try
                    {
                        var headers = new TTACBiz().GetRequestHeader(item.TypeNo, item.FinancYear, item.idRD);
                        // A document with no header gets an empty header submitted through
                        // NewEmptyHeaderSubmit, using its year, type and document id.
                        if (headers == null || !headers.Any())
                        {
                            new TTACBiz().NewEmptyHeaderSubmit(item.FinancYear, item.TypeNo, item.idRD);
                        }

                        // Each header is sent with its own detail list, read for the header's
                        // type, year, document id and centre.
                        foreach (var header in headers)
                        {
                            var details =
                                new TTACBiz().GetRequestDetails(header.TypeNo, header.FinancYear, header.idRD,
                                    header.InvCode);
                            foreach (var detail in details)
                            {
                                // Removes CR/LF pairs from IRC and GTLN. IRC is later compared
                                // with ids cut out of response messages using exact string
                                // equality, and a value still ending in a line break would not
                                // match.
                                detail.IRC = (!string.IsNullOrEmpty(detail.IRC))
                                    ? detail.IRC.Replace("\r\n", "")
                                    : detail.IRC;
                                detail.GTLN = (!string.IsNullOrEmpty(detail.GTLN))
                                    ? detail.GTLN.Replace("\r\n", "")
                                    : detail.GTLN;
                            }

                            // A stored status 50 response carries, in ResponseMessage, the product
                            // whose balance was too low. This branch starts from that stored
                            // response instead of sending first.
                            if (!string.IsNullOrEmpty(item.ResponseResult) && item.ResponseResult == "50")
                            {
                                // Seeds the loop with the stored message, so the first pass parses
                                // it just as it would a fresh reply.
                                var result = new CaptureResponse {StatusCode = 50, Message = item.ResponseMessage};

                                while (result.StatusCode == 50)
                                {
                                    // Strips the fixed Persian prefix (in both its Persian and
                                    // Arabic letter forms), turns the batch phrase into a comma
                                    // and drops a leading "StatusCode:50 - ". The text before the
                                    // first comma is the product id. Example: "StatusCode:50 -
                                    // <prefix>X1  <batch phrase> B7" becomes "X1,B7", then "X1".
                                    var itemId = result.Message.Replace("موجودی شما برای ارسال فرآورده با شناسه ", "")
                                        .Replace("موجودي شما براي ارسال فرآورده با شناسه ", "")
                                        .Replace("  و سري ساخت ", ",")
                                        .Replace("  و سری ساخت ", ",")
                                        .Replace("StatusCode:50 - ", "").Split(',')[0];

                                    // Only the lines whose IRC equals that id are sent for a
                                    // credit recharge. After a successful recharge the whole
                                    // detail list is sent again, and a new status 50 reply names
                                    // the next product to recharge.
                                    var d = details.Where(k => k.IRC == itemId).ToList();
                                    var creditResult = new TTACBiz().
                                    NewCreditRechargeToWebservice(header, d);
                                    if (creditResult.Successed)
                                    {
                                        result = new TTACBiz().NewSendToWebServiceSync(header, details);
                                    }
                                    else
                                    {
                                        // A failed recharge becomes the loop result, so the loop
                                        // continues only if that result itself carries status 50.
                                        result = creditResult;
                                    }
                                }
                            }
                            else if (item.ResponseResult == "")
                            {
                                // Path for documents with no earlier response: send first, then
                                // react to the status. Status 50 triggers a credit recharge
                                // followed by a resend. Statuses 86 and 87 drop the named product
                                // and resend. The do-while repeats while the latest status is 50,
                                // 86 or 87, so each pass either recharges or sends a shorter list.
                                var result = new CaptureResponse();

                                do
                                {
                                    // After a status 50 reply, the recharge below covers every
                                    // detail line of the header, not only the named product. A
                                    // successful recharge is followed at once by a resend of all
                                    // lines.
                                    if (result.StatusCode == 50)
                                    {
                                        var itemId =
                                            result.Message.Replace("موجودی شما برای ارسال فرآورده با شناسه ", "")
                                                .Replace("موجودي شما براي ارسال فرآورده با شناسه ", "")
                                                .Replace("  و سري ساخت ", ",")
                                                .Replace("  و سری ساخت ", ",").Split(',')[0];

                                        result = new TTACBiz().NewCreditRechargeToWebservice(header, details);
                                        
                                        if (result.Successed)
                                        {
                                            result = new TTACBiz().NewSendToWebServiceSync(header, details);
                                        }
                                    }
                                    else
                                    {
                                        // A fresh send. Statuses 86 and 87 each name one product
                                        // that the service rejected.
                                        result = new TTACBiz().NewSendToWebServiceSync(header, details);
                                         
                                        if (result.StatusCode == 86)
                                        {
                                            // Status 86 says a product is not defined in the
                                            // service. The text around the id is removed, the id
                                            // is taken before the comma, and that line is dropped.
                                            // Example: with lines A, B and C and B reported, only
                                            // A and C are resent.
                                            var itemId =
                                                result.Message.Replace("فرآورده با شناسه ", "")
                                                    .Replace(" در سامانه تعریف\u200Cنشده است.", ",").Split(',')[0];
                                            details = details.Where(k => k.IRC != itemId).ToList();
                                            result = new TTACBiz().NewSendToWebServiceSync(header, details);
                                        }
                                        else if (result.StatusCode == 87)
                                        {
                                            // Status 87 reports a product whose GTIN is empty.
                                            // That line is removed in the same way and the
                                            // remaining lines are resent.
                                            var itemId =
                                               result.Message.Replace("GTIN فرآورده با شناسه ", "")
                                                   .Replace(" خالی است.", ",").Split(',')[0];
                                            details = details.Where(k => k.IRC != itemId).ToList();
                                            result = new TTACBiz().NewSendToWebServiceSync(header, details);
                                        }
                                    }
                                } while (result.StatusCode == 50 || result.StatusCode == 86 || result.StatusCode == 87);
                            }
                            else
                            {
                                // Any other stored response sends the header and its details once
                                // through NewSendToWebServiceSingle, without inspecting the reply.
                                new TTACBiz().NewSendToWebServiceSingle(header, details);
                            }
                        }
                    }
                    catch (Exception exception)
                    {
                        // Errors are shown item by item, and the remaining items of the batch
                        // still run.
                        MessageBox.Show(exception.Message);
                    }
                });
                // The next batch is fetched fresh. If it repeats items already handled, index
                // still grows, and the loop ends once index reaches count.
                list = new TTACBiz().GetFirstDataDisCredits(new PersianCalendar().GetYear(DateTime.Now));
            }
            // Read by RunWorkerCompleted and shown as the number of invoices registered with the
            // service.
            e.Result = index;
        }

        /// <summary>
        /// Builds the sales-detail report. It first fills a table variable of centres the user may
        /// see, then selects type 12 and/or 13 invoice lines for category 11 goods in those centres
        /// between the two report dates, plus the optional filters. Type 13 rows get negated
        /// Amount, TotPrice, GoodTotal and AddPercent, so sums over the grid net returns against
        /// sales. RedPercent is negated for type 12 rows instead. Example: a type 13 line of 5
        /// units at fee 1000 shows Amount -5.
        /// </summary>
        private void btnOk_Click(object sender, EventArgs e)
        {
            // Each selector in use adds one "and" clause; an ID of "" or "-1" means the selector
            // is empty. Numeric ids go in unquoted. The product code is quoted with embedded
            // quotes doubled, so A'1 becomes 'A''1'.
            string Filter = "";
            if (ucDSRpt.ID != "" && ucDSRpt.ID != "-1")
            {
                Filter = Filter + " and f.InvCode=" + ucDSRpt.ID;
            }

            if (ucCustRpt.ID != "" && ucCustRpt.ID != "-1")
            {
                Filter = Filter + " and f.DetailCode1=" + ucCustRpt.ID;
            }

            if (ucVisitorRpt.ID != "" && ucVisitorRpt.ID != "-1")
            {
                Filter = Filter + " and f.DetailCode2=" + ucVisitorRpt.ID;
            }
            if (ucSupplier.ID != "" && ucSupplier.ID != "-1")
            {
                Filter = Filter + " and d.DetailAccCode=" + ucSupplier.ID;
            }
            if (ucProd.ID != "" && ucProd.ID != "-1")
            {
                Filter = Filter + " and f.GoodCode='" + ucProd.ID.Replace("'", "''") + "'";
            }
            // Both types are the default, used when rdbFactAll is checked or neither of the other
            // two radio buttons is.
            string fact = "12,13";
            if (rdbFact12.Checked)
            {
                fact = "12";
            }
            if (rdbFact13.Checked)
            {
                fact = "13";
            }

            // The wait cursor covers only the query and the binding; it is reset after the grid
            // gets its data.
            Cursor.Current = Cursors.WaitCursor;
            // The centre list holds the user's allowed centres in system 1. When the developer
            // flag is True or UserExistsInUsersFactSave is above 0, the OR makes the WHERE true
            // for every joined row, so every centre listed in I_UserTypeInvAllow is included.
            // Goods are linked to their supplier account through GoodGroup.Capacity.
            DataTable dtRpt = Utility.DataAdapter(@"
declare  @inv table(invcode int)
insert into @inv 
SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE
((Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + @")   AND (I_UserTypeInvAllow.AllowFlag = 1) and (I_UserTypeInvAllow.SysCode=1))    
 Or (('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + @"') or (0 < " + Utility.UserExistsInUsersFactSave + @"))

select f.FactNo,f.StrDate,f.InvCode,i.InvName,f.DetailCode1,f.DetailDesc1,f.DetailCode2,f.DetailDesc2
,f.GoodCode,g.GoodName,d.DetailAccCode,d.DetailAccDesc,
cast((case f.TypeNo when 13 then f.Amount*-1 else f.Amount end) as bigint)Amount,f.Fee
,(case f.TypeNo  when 13 then f.TotPrice*-1 else f.TotPrice end)TotPrice,
(case f.TypeNo  when 13 then ((f.Amount*f.Fee)+AddPercent-RedPercent)*-1 else (f.Amount*f.Fee+AddPercent-RedPercent) end)GoodTotal,
(case f.TypeNo  when 13 then f.AddPercent*-1 else f.AddPercent end)AddPercent
,(case f.TypeNo  when 12 then f.RedPercent*-1 else f.RedPercent end)RedPercent
 from 
FactV f inner join Inventory i on i.InvCode=f.InvCode
inner join good g on g.GoodCode=f.GoodCode  INNER JOIN dbo.GoodGroup t2 ON g.GId=t2.GId and g.CatCode=11 
 inner join A_DetailAccIdent d on d.DetailAccCode=t2.Capacity where f.TypeNo in (" + fact + @") and (f.invcode in (select invcode from @inv ))
and (f.StrDate between '" + jalnetixCalendar5.TextDate + "' and '" + jalnetixCalendar6.TextDate + "') " + Filter);
            // Binding replaces the earlier result of the report grid.
            gridRptSalesDetails.DataSource = dtRpt;
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// Runs once when the form loads. It applies menu permissions for non-developers, freezes
        /// leading grid columns, and reads the report folder from Config.mdb next to the entry
        /// assembly, storing it in three Pub1 fields that the report handlers read. If Config.mdb
        /// is missing, it shows a message and stops after the column and UserExistsInUsersFactSave
        /// setup, leaving Pub1.RepPath at its earlier value, or "" if that was null.
        /// </summary>
        private void FrmSalesManager_Load(object sender, EventArgs e)
        {
            #region برای زمانی که دسترسی بر اساس حالت مدیر + ویرایش، حذف و اعتبارسنجی کد اشتباه را در ثبت درخواست منظور کردیم
            if (!JMPUB.Pub1.objConnect.DeveloperFlag)
            {
                // MyUserCode must hold an integer. Otherwise int.Parse throws and the rest of
                // loading is skipped.
                int userID = int.Parse(JMPUB.Pub1.MyUserCode);
                //درخواست
                radMenuItem2.Enabled = MainPage.GetPermision(userID, 1, 501).IsWrite;
                // Each request menu item gets one permission flag for system 1, form 501. New and
                // edit follow the write flag, delete follows the delete flag, and confirm
                // (radMenuItem7) follows the modify flag.
                radMenuItem3.Enabled = MainPage.GetPermision(userID, 1, 501).IsWrite;
                radMenuItem4.Enabled = MainPage.GetPermision(userID, 1, 501).IsDel;
                radMenuItem7.Enabled = MainPage.GetPermision(userID, 1, 501).IsMod;
                //تایید درخواستها
                radMenuItem21.Enabled = MainPage.GetPermision(userID, 1, 501).IsDel;
                // On the confirmation page, radMenuItem21 deletes a confirmation under the delete
                // flag. radMenuItem22 returns a confirmation and radMenuItem13 issues invoices,
                // both under the modify flag of the same form.
                radMenuItem22.Enabled = MainPage.GetPermision(userID, 1, 501).IsMod;
                radMenuItem13.Enabled = MainPage.GetPermision(userID, 1, 501).IsMod;
            }
            #endregion
            // The five assignments leave the first five columns of the report grid frozen.
            // gridFact likewise ends with five frozen columns and gridOkOrder with three.
            gridRptSalesDetails.FrozenColumns = 1;
            gridRptSalesDetails.FrozenColumns = 2;
            gridRptSalesDetails.FrozenColumns = 3;
            gridRptSalesDetails.FrozenColumns = 4;
            gridRptSalesDetails.FrozenColumns = 5;

            gridFact.FrozenColumns = 1;
            gridFact.FrozenColumns = 2;
            gridFact.FrozenColumns = 3;
            gridFact.FrozenColumns = 4;
            gridFact.FrozenColumns = 5;

            gridOkOrder.FrozenColumns = 1;
            gridOkOrder.FrozenColumns = 2;
            gridOkOrder.FrozenColumns = 3;
            // Above 0 only for a user kept in a list of users who see every centre in the sales report; no such list is kept, so the report takes
            // the user's allowed centres.
            Utility.UserExistsInUsersFactSave = 0;
            // Keeps Pub1.RepPath non-null, including when the early return below is taken.
            if (Pub1.RepPath == null)
                Pub1.RepPath = "";
            // Locals filled by JMLoader.SqlConDB. Only RepPath is used after the call.
            string Server, DB, Uid, RepPath, RepServer, RepDB, RepUid, RepPwd;
            Server = "";
            DB = "";
            Uid = "";
            RepPath = "";
            RepServer = "";
            RepDB = "";
            RepUid = "";
            RepPwd = "";
            // Config.mdb is looked up in the folder of the entry assembly, not in the current
            // working directory.
            var ff = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "Config.mdb");

            if (!System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "Config.mdb")))
            {
                MessageBox.Show("Config.mdb NOT FOUND");
                return;
            }

            var VRes = new JMLoader();
            // Without Jet OLE DB (Mono) Config.mdb cannot be read here: the report folder then stays the default below.
            try { VRes.SqlConDB(ff, ref Server, ref DB, ref Uid, ref RepPath, ref RepServer, ref RepDB, ref RepUid,
                ref RepPwd); } catch (NotImplementedException) { }
            // An empty report setting falls back to a Reports folder beside the entry assembly.
            if (RepPath.Trim() == "")
                RepPath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Assembly.GetEntryAssembly().Location),
                    @"Reports");
            // A trailing backslash is added so callers can append relative names such as
            // Form\235008.rpt directly.
            if (!RepPath.EndsWith("\\"))
                RepPath += "\\";
            // Keeps only the trimmed text after the first "=". InStr returns 0 when there is no
            // "=", so Mid starts at 1 and the whole value stays. Example: "Path=D:\Rep\" becomes
            // "D:\Rep\", while "D:\Rep\" is unchanged.
            RepPath = Strings.Trim(Strings.Mid(RepPath, Strings.InStr(1,RepPath,"=") + 1));
            var path = "";
            path = RepPath;

            // The same folder goes into mvarrepPath, RepPath and objConnect.RepPath, so code
            // reading any of the three sees it.
            Pub1.mvarrepPath = path;
            Pub1.RepPath = path;
            Pub1.objConnect.RepPath = path;
        }

        /// <summary>
        /// Styles each request row as it loads. Rows whose TGCode is not 9 lose the TimeReg image,
        /// and TGCode 125 rows also turn green, bold and italic. Rows whose IsPro is false get a
        /// light pink IsPro cell. LoadOrder sets IsPro to 1 when S_SalesPromotion holds a row for
        /// the request's idGRDB, so pink marks requests without promotion rows.
        /// </summary>
        private void gridBasket_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                // ToString is called on TGCode directly. A DBNull value gives "", which counts as
                // not 9.
                if(e.Row.Cells["TGCode"].Value.ToString().Trim() != "9")
                {
                    if (e.Row.Cells["TGCode"].Value.ToString().Trim() == "125")
                    {
                        var gridStyle = new GridEXFormatStyle
                        {
                            FontItalic = Janus.Windows.GridEX.TriState.True,
                            ForeColor = Color.Green,
                            FontBold = Janus.Windows.GridEX.TriState.True
                        };
                        e.Row.Cells["TimeReg"].Image = null;
                        e.Row.RowStyle = gridStyle;
                    }
                    else
                    {
                        e.Row.Cells["TimeReg"].Image = null;
                    }
                }
                // bool.Parse reads the "True"/"False" text of the bit column. LoadOrder's CASE
                // yields 0 or 1 for every row, so the cell is never DBNull here.
                if (!bool.Parse(e.Row.Cells["IsPro"].Value.ToString().Trim()))
                {
                    var gridStyle = new GridEXFormatStyle(){BackColor = Color.LightPink};
                    e.Row.Cells["IsPro"].FormatStyle = gridStyle;
                }
            }
        }

        /// <summary>
        /// Opens the detail behind the clicked link column of the current invoice row. The options
        /// are the sales delivery (1803) or complementary delivery (1806) documents found by
        /// LoadFact, the originating request, the invoice itself, or the account statement report
        /// for the customer or for the visitor in that centre. Each branch reads values with
        /// GetValue, so the clicked row must be the current row.
        /// </summary>
        private void gridFact_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column != null)
            {
                if (e.Column.DataMember == "RdNo1803")
                {
                    var f = new FrmRptStockDocDetails();
                    f.DSID = gridFact.GetValue("InvCode").ToString();
                    f.DSName = gridFact.GetValue("InvName").ToString();
                    f.TypeNo = "1803";
                    f.TypeName = "حواله فروش";
                    f.RDNo = gridFact.GetValue("RdNo1803").ToString();
                    // idRD1803 is 0 when LoadFact found no 1803 document for the invoice, because
                    // its pivot uses "else 0".
                    f.idRD = int.Parse(gridFact.GetValue("idRD1803").ToString());
                    f.ShowDialog();
                }
                if (e.Column.DataMember == "RdNo1806")
                {
                    var f = new FrmRptStockDocDetails();
                    f.DSID = gridFact.GetValue("InvCode").ToString();
                    f.DSName = gridFact.GetValue("InvName").ToString();
                    f.TypeNo = "1806";
                    f.TypeName = "حواله متمم فاکتور";
                    f.RDNo = gridFact.GetValue("RdNo1806").ToString();
                    f.idRD = int.Parse(gridFact.GetValue("idRD1806").ToString());
                    f.ShowDialog();
                }

                if (e.Column.DataMember == "RDBaseNo")
                {
                    // Finds the type 1801 header with the invoice's RDBaseNo in the same
                    // FinancYear. int.Parse below expects the lookup to return a number.
                    var orderIdStr =
                        Utility.ReturnStrFromSql(@"select top 1 idgrdb from grdbheader where rdbaseno=" + gridFact.GetValue("RDBaseNo") + @"
                 and typeno=1801 and financyear='" + gridFact.GetValue("FinancYear") + @"' ");
                    var f = new FrmShowOrderDetail();
                    f.orderid = int.Parse(orderIdStr);
                    f.DSID = gridFact.GetValue("InvCode").ToString();
                    f.InvCode = gridFact.GetValue("InvCode").ToString();
                    f.DSName = gridFact.GetValue("InvName").ToString();
                    f.Customer = gridFact.GetValue("DetailCode1").ToString();
                    f.CustomerName = gridFact.GetValue("DetailDesc1").ToString();
                    f.VisitorID = gridFact.GetValue("DetailCode2").ToString();
                    f.VisitorName = gridFact.GetValue("DetailDesc2").ToString();
                    f.Fy = gridFact.GetValue("FinancYear").ToString();
                    f.ShowDialog();
                }

                if (e.Column.DataMember == "FactNo")
                {
                    var f = new FrmShowFactDetail();
                    f.orderid = int.Parse(gridFact.GetValue("FactNo").ToString());
                    f.FinanceYear = gridFact.GetValue("FinancYear").ToString();
                    f.DSID = gridFact.GetValue("InvCode").ToString();
                    f.DSName = gridFact.GetValue("InvName").ToString();
                    f.Customer = gridFact.GetValue("DetailCode1").ToString();
                    f.CustomerName = gridFact.GetValue("DetailDesc1").ToString();
                    f.VisitorID = gridFact.GetValue("DetailCode2").ToString();
                    f.VisitorName = gridFact.GetValue("DetailDesc2").ToString();
                    f.ShowDialog();
                }

                if (e.Column.DataMember == "DetailCode1")
                {
                    DocReport.WindowShowPrintSetupBtn = true;
                    // This branch builds the report path from the startup folder plus Reports, not
                    // from Pub1.RepPath, so it does not follow a report folder set in Config.mdb.
                    DocReport.ReportFileName = Application.StartupPath + "\\Reports\\sisRep\\Sale\\102365.rpt";
                    clsConnect obj = new clsConnect();
                    DocReport.Connect = obj.RepCon;

                    // Selects statement rows of san102338 for one customer, with dbo.ntod applied
                    // to the date columns, ordered by FactDate.
                    DocReport.SQLQuery = " select  dbo.ntod(FactDate)  as FactDate, factyear as factyear, groupId as groupId, DetailCode1 as DetailCode1,\r\n" +
                                              "  detailcod2 as detailcod2, MandehPrice as MandehPrice, dbo.ntod(mainindate) as mainindate,\r\n" +
                                              "   TypeNo as TypeNo, diffdayfromsodor as diffdayfromsodor, FactNo as FactNo, LeavedDate as LeavedDate, \r\n" +
                                              "   FactPrice as FactPrice, rowPrice as rowPrice, creditDays as creditDays, Takh as Takh, MainCredit as MainCredit,\r\n" +
                                              "    RDBaseNo as RDBaseNo, DetailAccDesc2 as DetailAccDesc2, DetailAccDesc as DetailAccDesc, groupName as groupName,\r\n" +
                                              "\t mainleaved as mainleaved, mainInDateStr as mainInDateStr, FactpriceB as FactpriceB, rowBedBesPrice as rowBedBesPrice,\r\n" +
                                              "\t  rowSandogPrice as rowSandogPrice, rowVagozarbankPrice as rowVagozarbankPrice, rowVosolPrice as rowVosolPrice,\r\n" +
                                              "\t   rowMostaradPrice as rowMostaradPrice, rowNaghdiPrice as rowNaghdiPrice, rowTakhPrice as rowTakhPrice, EMail as EMail,\r\n" +
                                              "\t    dbo.ntod(InDate) as InDate, rowVarizNaghdiPrice as rowVarizNaghdiPrice, Address as Address, Tel as Tel, \r\n" +
                                              "\t\tSpec15 as Spec15, DirDays as DirDays, Spec11 as Spec11, CityCode as CityCode, EconomicCode as EconomicCode, \r\n" +
                                              "\t\tAddTotal as AddTotal  from san102338 \r\n" +
                                              "   Where  DetailCode1 = " + gridFact.GetValue("DetailCode1").ToString() +
                                              " Order By FactDate ";

                    // Setting Action starts the report with the file, connection and query just
                    // assigned.
                    DocReport.Action = 1;
                }
                if (e.Column.DataMember == "DetailCode2")
                {
                    DocReport.WindowShowPrintSetupBtn = true;
                    DocReport.ReportFileName = Application.StartupPath + "\\Reports\\sisRep\\Sale\\102365.rpt";
                    clsConnect obj = new clsConnect();
                    DocReport.Connect = obj.RepCon;

                    // For a visitor, the statement is also limited to the centre of the clicked
                    // row.
                    DocReport.SQLQuery = " select  dbo.ntod(FactDate)  as FactDate, factyear as factyear, groupId as groupId, DetailCode1 as DetailCode1,\r\n" +
                                              "  detailcod2 as detailcod2, MandehPrice as MandehPrice, dbo.ntod(mainindate) as mainindate,\r\n" +
                                              "   TypeNo as TypeNo, diffdayfromsodor as diffdayfromsodor, FactNo as FactNo, LeavedDate as LeavedDate, \r\n" +
                                              "   FactPrice as FactPrice, rowPrice as rowPrice, creditDays as creditDays, Takh as Takh, MainCredit as MainCredit,\r\n" +
                                              "    RDBaseNo as RDBaseNo, DetailAccDesc2 as DetailAccDesc2, DetailAccDesc as DetailAccDesc, groupName as groupName,\r\n" +
                                              "\t mainleaved as mainleaved, mainInDateStr as mainInDateStr, FactpriceB as FactpriceB, rowBedBesPrice as rowBedBesPrice,\r\n" +
                                              "\t  rowSandogPrice as rowSandogPrice, rowVagozarbankPrice as rowVagozarbankPrice, rowVosolPrice as rowVosolPrice,\r\n" +
                                              "\t   rowMostaradPrice as rowMostaradPrice, rowNaghdiPrice as rowNaghdiPrice, rowTakhPrice as rowTakhPrice, EMail as EMail,\r\n" +
                                              "\t    dbo.ntod(InDate) as InDate, rowVarizNaghdiPrice as rowVarizNaghdiPrice, Address as Address, Tel as Tel, \r\n" +
                                              "\t\tSpec15 as Spec15, DirDays as DirDays, Spec11 as Spec11, CityCode as CityCode, EconomicCode as EconomicCode, \r\n" +
                                              "\t\tAddTotal as AddTotal  from san102338\r\n" +
                                              "   Where  detailcod2 = " + gridFact.GetValue("DetailCode2").ToString() +
                                              " and InvCode=" + gridFact.GetValue("InvCode").ToString() +
                                              "  Order By FactDate ";

                    DocReport.Action = 1;
                }
            }
        }

        /// <summary>
        /// Handles edits of Desc3, Jayeze or Delay on a confirmed request. Users who are neither
        /// developers nor in access mode 2 get the edit cancelled and all three columns locked for
        /// the rest of the session. Others get the row's credit text recomputed, Desc3 saved to
        /// GRDBHeader as '1' or '0', and the row coloured by the credit text. Only Desc3 is written
        /// to the database here; Jayeze and Delay stay in the grid until radMenuItem13_Click reads
        /// them.
        /// </summary>
        private void gridOkOrder_CellValueChanged(object sender, ColumnActionEventArgs e)
        {            
            if (((e.Column.Key == "Desc3" || e.Column.Key == "Jayeze" || e.Column.Key == "Delay"))
                && gridOkOrder.GetValue("idGRDB") != null)

            {
                if (!JMPUB.Pub1.objConnect.DeveloperFlag && !(Utility.UserAccessMode == 2) )
                {
                    gridOkOrder.CancelCurrentEdit();
                    gridOkOrder.RootTable.Columns["Desc3"].EditType = Janus.Windows.GridEX.EditType.NoEdit;
                    gridOkOrder.RootTable.Columns["Delay"].EditType = Janus.Windows.GridEX.EditType.NoEdit;
                    gridOkOrder.RootTable.Columns["Jayeze"].EditType = Janus.Windows.GridEX.EditType.NoEdit;
                }
                else
                {
                    try
                    {
                        if (gridOkOrder.GetValue("idGRDB").ToString().Trim() != "")
                        {
                            Cursor = Cursors.WaitCursor;
                            gridOkOrder.CurrentRow.Cells["ErrorDesc"].Value = LoadOrderOKEtebarWithOrderId(
                            gridOkOrder.GetValue("idGRDB").ToString(), gridOkOrder.GetValue("BaseDate").ToString(), gridOkOrder.CurrentRow.RowIndex, gridOkOrder.RootTable.Columns["ErrorDesc"].Index);
                            #region --------------------آپدیت بروزرسانی----------
                            // The (bool) cast expects Desc3 to be a bool. Both loaders select it
                            // as a BIT, so it arrives as one.
                            string sSql = " Update  GRDBHeader Set Desc3 =" + ((bool)gridOkOrder.GetValue("Desc3") ? @"'1'" : "'0'")
                                            + " where idGRDB = " + gridOkOrder.GetValue("idGRDB");
                            Utility.ExecuteNonQuery(Utility.cnn, CommandType.Text, sSql);
                            // Reopens Delay as a text box and Jayeze as a combo.
                            // LoadOrderOKNoEtebar gives Jayeze a drop-down list, so after the
                            // first edit here its editor type differs.
                            gridOkOrder.RootTable.Columns["Delay"].EditType = Janus.Windows.GridEX.EditType.TextBox;
                            gridOkOrder.RootTable.Columns["Jayeze"].EditType = Janus.Windows.GridEX.EditType.Combo;
                            Cursor = Cursors.Default;
                            #endregion
                        }
                        // Runs even when idGRDB is blank. In that case the colour follows whatever
                        // ErrorDesc already held.
                        if (gridOkOrder.CurrentRow.Cells["ErrorDesc"].Value.ToString().Trim().Trim() == "^_^")
                        {
                            var gridStyle = new GridEXFormatStyle {ForeColor = Color.Black};
                            gridOkOrder.CurrentRow.RowStyle = gridStyle;
                        }
                        else
                        {
                            var gridStyle = new GridEXFormatStyle {ForeColor = Color.Red};
                            gridOkOrder.CurrentRow.RowStyle = gridStyle;
                        }
                    }
                    catch (Exception exception)
                    {
                        MessageBox.Show(exception.Message);
                    }
                }
            }
        }

        /// <summary>
        /// The customer link opens the customer entry form in edit mode (ShowType 2), then
        /// recomputes the row's credit text so a change made there shows at once. The info link
        /// opens FrmOrderOkOption with the row's codes.
        /// </summary>
        private void gridOkOrder_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column != null)
            {
                if (e.Column.DataMember == "DetailCode1")
                {
                    var f = new FrmCustomerEntry();
                    f.Customer = gridOkOrder.GetValue("DetailCode1").ToString();
                    f.CustomerName = gridOkOrder.GetValue("CustomerName").ToString();
                    f.ShowType = 2;
                    f.IsEdit = true;
                    f.ShowDialog();
                    gridOkOrder.CurrentRow.Cells["ErrorDesc"].Value = LoadOrderOKEtebarWithOrderId(
                    gridOkOrder.GetValue("idGRDB").ToString(), gridOkOrder.GetValue("BaseDate").ToString(), gridOkOrder.CurrentRow.RowIndex, gridOkOrder.RootTable.Columns["ErrorDesc"].Index);

                }
                else if (e.Column.DataMember == "info")
                {
                    var f = new FrmOrderOkOption();
                    f.DetailCode1 = gridOkOrder.GetValue("DetailCode1").ToString();
                    f.DetailCode2 = gridOkOrder.GetValue("DetailCode2").ToString();
                    f.InvCode = gridOkOrder.GetValue("InvCode").ToString();
                    f.Fy = gridOkOrder.GetValue("FinancYear").ToString();
                    f.idGRDB = gridOkOrder.GetValue("idGRDB").ToString();
                    // The dialog receives the grid row object returned by GetRow, not separate
                    // copies of its values.
                    f.row = gridOkOrder.GetRow();
                    f.ShowDialog();
                  
                }
            }
        }

        /// <summary>
        /// Colours confirmed-request rows as they load. TGCode 115 or 116 rows get a green, bold,
        /// italic style. Rows then get red text when ErrorDesc is not the "^_^" marker and black
        /// text when it is.
        /// </summary>
        private void gridOkOrder_LoadingRow(object sender, RowLoadEventArgs e)
        {
            if (e.Row.RowType == RowType.Record)
            {
                if (e.Row.Cells["TGCode"].Value != null)
                {
                    if (e.Row.Cells["TGCode"].Value.ToString().Trim().Trim() == "115" ||
                        e.Row.Cells["TGCode"].Value.ToString().Trim().Trim() == "116")
                    {
                        var gridStyle = new GridEXFormatStyle
                        {
                            FontItalic = Janus.Windows.GridEX.TriState.True,
                            ForeColor = Color.Green,
                            FontBold = Janus.Windows.GridEX.TriState.True
                        };
                        e.Row.RowStyle = gridStyle;
                    }
                }
                // ErrorDesc must be non-null. LoadOrderOKEtebar fills it with the credit text or
                // the marker, and LoadOrderOKNoEtebar fills it with ''.
                if (e.Row.Cells["ErrorDesc"].Value.ToString().Trim().Trim() != "^_^")
                {
                    var gridStyle = new GridEXFormatStyle {ForeColor = Color.Red};
                    e.Row.RowStyle = gridStyle;
                }
                else
                {
                    var gridStyle = new GridEXFormatStyle { ForeColor = Color.Black };
                    e.Row.RowStyle = gridStyle;
                }
            }
        }

        /// <summary>
        /// Double-clicking a row recomputes its credit text on demand. LoadOrderOKNoEtebar does not
        /// compute credit text for any row.
        /// </summary>
        private void gridOkOrder_RowDoubleClick(object sender, RowActionEventArgs e)
        {
            if (gridOkOrder.GetValue("idGRDB") != null)
            {
                if (gridOkOrder.GetValue("idGRDB").ToString().Trim() != "")
                {
                    // The wait cursor is set only for a non-blank id, but the credit query runs
                    // either way and the cursor is reset afterwards.
                    Cursor = Cursors.WaitCursor;
                }
                gridOkOrder.CurrentRow.Cells["ErrorDesc"].Value = LoadOrderOKEtebarWithOrderId(
                    gridOkOrder.GetValue("idGRDB").ToString(), gridOkOrder.GetValue("BaseDate").ToString(), e.Row.RowIndex, gridOkOrder.RootTable.Columns["ErrorDesc"].Index);
                Cursor = Cursors.Default;
            }
        }

        /// <summary>
        /// From a report line, the customer link opens FrmCustomerInfo and the product link opens
        /// that product's stock movements in that centre. The visitor link prints the account
        /// statement for the visitor in the line's centre.
        /// </summary>
        private void gridRptSalesDetails_LinkClicked(object sender, ColumnActionEventArgs e)
        {
            if (e.Column != null)
            {
                if (e.Column.DataMember == "DetailCode1")
                {
                    var f = new FrmCustomerInfo();
                    f.DetailCode1 = gridRptSalesDetails.GetValue("DetailCode1").ToString();
                    f.ShowDialog();
                }
                else if (e.Column.DataMember == "GoodCode")
                {
                    var f = new FrmStockGoodTrans();
                    f.ProdID = gridRptSalesDetails.GetValue("GoodCode").ToString();
                    f.ProdName = gridRptSalesDetails.GetValue("GoodName").ToString();
                    f.StockID = gridRptSalesDetails.GetValue("InvCode").ToString();
                    f.StockName = gridRptSalesDetails.GetValue("InvName").ToString();
                    f.ShowDialog();
                }
                else if (e.Column.DataMember == "DetailCode2")
                {
                    DocReport.WindowShowPrintSetupBtn = true;
                    DocReport.ReportFileName = Application.StartupPath + "\\Reports\\sisRep\\Sale\\102365.rpt";
                    clsConnect obj = new clsConnect();
                    DocReport.Connect = obj.RepCon;
                    // The date filter comes after "--" on its own line, so SQL Server reads it as
                    // a comment and the statement is not limited to the report dates. The ORDER BY
                    // after the line break still applies.
                    DocReport.SQLQuery = " select  dbo.ntod(FactDate)  as FactDate, factyear as factyear, groupId as groupId, DetailCode1 as DetailCode1,\r\n" +
                        
                        "  detailcod2 as detailcod2, MandehPrice as MandehPrice, dbo.ntod(mainindate) as mainindate,\r\n" +
                        "   TypeNo as TypeNo, diffdayfromsodor as diffdayfromsodor, FactNo as FactNo, LeavedDate as LeavedDate, \r\n" +
                        "   FactPrice as FactPrice, rowPrice as rowPrice, creditDays as creditDays, Takh as Takh, MainCredit as MainCredit,\r\n" +
                        "    RDBaseNo as RDBaseNo, DetailAccDesc2 as DetailAccDesc2, DetailAccDesc as DetailAccDesc, groupName as groupName,\r\n" +
                        "\t mainleaved as mainleaved, mainInDateStr as mainInDateStr, FactpriceB as FactpriceB, rowBedBesPrice as rowBedBesPrice,\r\n" +
                        "\t  rowSandogPrice as rowSandogPrice, rowVagozarbankPrice as rowVagozarbankPrice, rowVosolPrice as rowVosolPrice,\r\n" +
                        "\t   rowMostaradPrice as rowMostaradPrice, rowNaghdiPrice as rowNaghdiPrice, rowTakhPrice as rowTakhPrice, EMail as EMail,\r\n" +
                        "\t    dbo.ntod(InDate) as InDate, rowVarizNaghdiPrice as rowVarizNaghdiPrice, Address as Address, Tel as Tel, \r\n" +
                        "\t\tSpec15 as Spec15, DirDays as DirDays, Spec11 as Spec11, CityCode as CityCode, EconomicCode as EconomicCode, \r\n" +
                        "\t\tAddTotal as AddTotal  from san102338\r\n" +
                        "   Where  detailcod2 = " + gridRptSalesDetails.GetValue("DetailCode2").ToString() + " and InvCode=" + gridRptSalesDetails.GetValue("InvCode").ToString() + @" 
--and StrDate between '" + jalnetixCalendar5.TextDate + "' and '" + jalnetixCalendar6.TextDate + "' \r\n                Order By FactDate ";

                    DocReport.Action = 1;
                }
            }
        }

        #endregion

        #region --------------------------فروش------------------

        private void LoadFact()
        {
            string Filter = "";
            if (ucDSFact.ID != "-1" && ucDSFact.ID != "")
            {
                Filter = Filter + " and f.InvCode=" + ucDSFact.ID;
            }

            if (ucCustomerFact.ID != "-1" && ucCustomerFact.ID != "")
            {
                Filter = Filter + " and f.DetailCode1=" + ucCustomerFact.ID;
            }

            if (ucVisitorFact.ID != "-1" && ucVisitorFact.ID != "")
            {
                Filter = Filter + " and f.DetailCode2=" + ucVisitorFact.ID;
            }
            // The typed invoice number goes through long.Parse, so the box must contain only
            // digits.
            if (txtFactNo.Text.Trim() != "")
            {
                Filter = Filter + " and f.FactNo=" + long.Parse(txtFactNo.Text.Trim());
            }
            if (ucFProd.ID != "-1" && ucFProd.ID != "")
            {
                Filter = Filter + " and f.GoodCode='" + ucFProd.ID.Replace("'", "''") + "'";

            }

            Cursor.Current = Cursors.WaitCursor;
            // factyear is cast to char(5) so it compares with FinancYear in the final join.
            // DISTINCT collapses duplicate rows that the outer joins to S_FactTax and z_users
            // could produce. Both dates go through DtoN and are quoted.
            DataTable dtRpt = Utility.DataAdapter(@"
 declare  @rd table(RdNo1803 int,RdNo1806 int,idRD1803 int,idRD1806 int,factno int,factyear char(5),baseno int)
 insert into @rd select distinct 
 max(case when typeno=1803 then rdno else 0 end) RdNo1803,
 max(case when typeno=1806 then rdno else 0 end) RdNo1806, max(case when typeno=1803 then idrd else 0 end) idRD1803,
 max(case when typeno=1806 then idrd else 0 end) idRD1806
 ,factno,cast(factyear as char(5)) as factyear , baseno from GoodRecDlvV v where 
 typeno in (1803,1806) and facttype=12 and RDDate between  '" + JMPUB.DateConvert.DtoN(jalnetixCalendar3.TextDate) + @"' and '" + JMPUB.DateConvert.DtoN(jalnetixCalendar4.TextDate) + @"' group by factno,factyear, baseno

select aa.*,tt.baseno RDBaseNo,RdNo1803,RdNo1806,idRD1803,idRD1806  from (
select distinct f.FactNo,f.FactDate,f.StrDate,f.InvCode,v.InvName,f.DetailCode1,f.DetailDesc1,f.DetailCode2,f.DetailDesc2
,f.AddTotal Tax,f.RedTotal Dis,f.FactPrice Total,f.GoodTotal,f.TempDocNo,f.FinancYear,T.TaxId,u.UserName

 from FactV F LEFT OUTER JOIN S_FactTax T  ON  F.FactNo = T.FactNo AND  F.TypeNo = T.TypeNo AND  F.FinancYear = T.FinancYear Left Outer Join   Inventory v on f.InvCode=v.InvCode
  left outer join z_users u on u.usercode=f.usercode 
where f.TypeNo=12   and (f.invcode in (SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE 

((Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + @")   AND (I_UserTypeInvAllow.AllowFlag = 1) and (I_UserTypeInvAllow.SysCode=1))    
 Or ('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + @"') )) and 
f.factdate between  '" + JMPUB.DateConvert.DtoN(jalnetixCalendar3.TextDate) + @"' and '" + JMPUB.DateConvert.DtoN(jalnetixCalendar4.TextDate) +
@"' " + Filter + @" ) aa
inner join 
@rd tt on tt.factno=aa.factno and tt.factyear=aa.FinancYear ");
            gridFact.DataSource = dtRpt;
            Cursor.Current = Cursors.Default;
        }

        #endregion

        #region --------------------------سفارش------------------

        /// <summary>
        /// Loads type 1805 requests of the allowed centres whose BaseDate is in the chosen range
        /// and that still have open lines. The subquery sums Amount*Fee over GoodRDBaseV rows with
        /// CompFlag 0, and the inner join drops requests without such rows. TimeReg keeps the first
        /// five characters of the time. An empty result shows a message after binding.
        /// </summary>
        private void LoadOrder()
        {
            string Filter = "";
            if (ucDS.ID != "" && ucDS.ID != "-1")
            {
                Filter = Filter + " and t1.InvCode=" + ucDS.ID;
            }

            if (ucCustomer.ID != "" && ucCustomer.ID != "-1")
            {
                Filter = Filter + " and t1.DetailCode1=" + ucCustomer.ID;
            }

            if (ucVisitor.ID != "" && ucVisitor.ID != "-1")
            {
                Filter = Filter + " and t1.DetailCode2=" + ucVisitor.ID;
            }
            if (txtOrderID.Text.Trim() != "")
            {
                Filter = Filter + " and t1.RDBaseNo=" + long.Parse(txtOrderID.Text.Trim());
            }

            Cursor.Current = Cursors.WaitCursor;
            // grdtmp refers to the same grid object as gridBasket.
            GridEX grdtmp = gridBasket;
            DataTable dt = Utility.DataAdapter(@"
SELECT cast((case isnull(p.OrderID,0) when 0 then 0 else 1 end) as bit) IsPro,t1.FinancYear,t1.RDBaseNo,StrDate,t1.BaseDate,t1.InvCode,DetailCode1,DetailCode2,v.InvName,idGRDB,
c.DetailAccDesc CustomerName,z.DetailAccDesc VisitorName,t2.SumPrice,TGCode,substring(time,1,5) TimeReg FROM dbo.GRDBHeader t1 INNER JOIN
dbo.Inventory v ON v.InvCode = t1.InvCode INNER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = t1.DetailCode1
 INNER JOIN dbo.A_DetailAccIdent z ON z.DetailAccCode = t1.DetailCode2 inner join
(SELECT TypeNo,FinancYear,RDBaseNo,SUM(Amount*Fee) SumPrice FROM GoodRDBaseV WHERE TypeNo=1805 And  CompFlag=0 and BaseDate between " + 
                DateConvert.DtoN(startdate.TextDate) + " and " + DateConvert.DtoN(enddate.TextDate) + @"
GROUP BY TypeNo,FinancYear,RDBaseNo) t2 on t1.FinancYear=t2.FinancYear and t1.TypeNo=t2.TypeNo and t1.RDBaseNo=t2.RDBaseNo
left outer join 
(select distinct orderid from S_SalesPromotion) p on p.OrderID=t1.idGRDB
WHERE t1.TypeNo=1805  and (t1.invcode in (SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE
((Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + @")   AND (I_UserTypeInvAllow.AllowFlag = 1) and (I_UserTypeInvAllow.SysCode=1))    
 Or ('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + @"') )) and BaseDate between " + 
                DateConvert.DtoN(startdate.TextDate) + " and " + DateConvert.DtoN(enddate.TextDate) + Filter + @" ");
            grdtmp.DataSource = dt;
            Cursor.Current = Cursors.Default;
            if (gridBasket.RowCount == 0)
            {
                MessageBox.Show("اطلاعاتی جهت نمایش موجود نیست");
            }
        }

        /// <summary>
        /// Loads type 1801 confirmed requests with their credit text computed in SQL, but only in a
        /// developer session. For other users it returns without touching the grid. ErrorDesc
        /// follows the same rule as LoadOrderOKEtebarWithOrderId: S_Fn_CheckCredit's text, or "^_^"
        /// when that text is empty.
        /// </summary>
        private void LoadOrderOKEtebar()
        {
            string Filter = "";
            
            if (ucDSOK.ID != "" && ucDSOK.ID != "-1")
            {
                Filter = Filter + " and t1.InvCode=" + ucDSOK.ID;
            }

            if (ucCustomerOK.ID != "" && ucCustomerOK.ID != "-1")
            {
                Filter = Filter + " and t1.DetailCode1=" + ucCustomerOK.ID;
            }

            if (ucVisitorOK.ID != "" && ucVisitorOK.ID != "-1")
            {
                Filter = Filter + " and t1.DetailCode2=" + ucVisitorOK.ID;
            }
            var subProd = "";
            if (ucProdOrderOK.ID != "" && ucProdOrderOK.ID != "-1")
            {
                subProd = " and goodcode='" + ucProdOrderOK.ID.Replace("'", "''") + "'";
            }
            if (txtOrderOK.Text.Trim() != "")
            {
                Filter = Filter + " and t1.RDBaseNo=" + long.Parse(txtOrderOK.Text.Trim());
            }

            if (Pub1.objConnect.DeveloperFlag)
            {
                Cursor.Current = Cursors.WaitCursor;
                GridEX grdtmp = gridOkOrder;
                // pay is the value-weighted average of the number in ItemDesc1 after '*0' is
                // removed, then rounded. Example: one line worth 1000 with 30 and another worth
                // 1000 with 60 give (30000 + 60000) / 2000 = 45. A blank ItemDesc1 casts to 0.
                // Here the centre check is joined to the developer flag with AND.
                DataTable dt = Utility.DataAdapter(@" 
SELECT t2.pay,t2.BaseNo,t1.RDBaseNo,StrDate,t1.BaseDate, CAST(CASE WHEN t1.Desc3 = '1' THEN 1 ELSE 0 END AS BIT) AS Desc3,TGCode,t1.FinancYear,t1.InvCode,DetailCode1,DetailCode2,v.InvName,t1.idGRDB,
c.DetailAccDesc CustomerName,z.DetailAccDesc VisitorName,u.UserName,t2.SumPrice,Case When dbo.S_Fn_CheckCredit(t1.idGRDB," + JMPUB.Pub1.MyUserCode + @",t1.BaseDate)  <> '' then  dbo.S_Fn_CheckCredit(t1.idGRDB," + JMPUB.Pub1.MyUserCode + @",t1.BaseDate)    else '^_^' End as   ErrorDesc  FROM dbo.GRDBHeader t1 INNER JOIN
dbo.Inventory v ON v.InvCode = t1.InvCode INNER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = t1.DetailCode1
 INNER JOIN dbo.A_DetailAccIdent z ON z.DetailAccCode = t1.DetailCode2  
 left outer join z_users u on u.usercode=t1.usercode inner join
(SELECT TypeNo,FinancYear,RDBaseNo,SUM(Amount*Fee) SumPrice,BaseNo,ROUND(SUM(Amount*Fee*CAST(REPLACE(ISNULL(ItemDesc1,''),'*0','') AS INT))/SUM(Amount*Fee) ,0) pay 
FROM GoodRDBaseV WHERE TypeNo = 1801 And  CompFlag=0 and BaseDate between " +
                    DateConvert.DtoN(jalnetixCalendar1.TextDate) + " and " + DateConvert.DtoN(jalnetixCalendar2.TextDate) + subProd + @"
GROUP BY TypeNo,FinancYear,RDBaseNo,BaseNo) t2 on t1.FinancYear=t2.FinancYear and t1.TypeNo=t2.TypeNo and t1.RDBaseNo=t2.RDBaseNo 
WHERE  t1.TypeNo=1801  and (t1.invcode in (SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE
((Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + @")   AND (I_UserTypeInvAllow.AllowFlag = 1) and (I_UserTypeInvAllow.SysCode=1))                                                          
 And ('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + @"') )) and
BaseDate between " + DateConvert.DtoN(jalnetixCalendar1.TextDate) + " and " + DateConvert.DtoN(jalnetixCalendar2.TextDate) +
                Filter + @" ");
                grdtmp.DataSource = dt;
                Cursor.Current = Cursors.Default;
            }
        }

        /// <summary>
        /// Loads the same type 1801 rows for any user, without computing credit, then prepares the
        /// editors. Jayeze gets a drop-down of "دارد" and "ندارد". TGCode becomes a bound column
        /// whose value list shows the name of each settlement group allowed for type 1801, plus a
        /// null entry labelled "نامشخص". A row's credit text is filled in later by a double-click,
        /// an edit or radMenuItem13_Click. Every write action on the confirmation page reloads
        /// through this method.
        /// </summary>
        private void LoadOrderOKNoEtebar()
        {
            string Filter = "";

            if (ucDSOK.ID != "" && ucDSOK.ID != "-1")
            {
                Filter = Filter + " and t1.InvCode=" + ucDSOK.ID;
            }

            if (ucCustomerOK.ID != "" && ucCustomerOK.ID != "-1")
            {
                Filter = Filter + " and t1.DetailCode1=" + ucCustomerOK.ID;
            }

            if (ucVisitorOK.ID != "" && ucVisitorOK.ID != "-1")
            {
                Filter = Filter + " and t1.DetailCode2=" + ucVisitorOK.ID;
            }
            var subProd = "";
            if (ucProdOrderOK.ID != "" && ucProdOrderOK.ID != "-1")
            {
                subProd = " and goodcode='" + ucProdOrderOK.ID.Replace("'", "''") + "'";
            }
            if (txtOrderOK.Text.Trim() != "")
            {
                Filter = Filter + " and t1.RDBaseNo=" + long.Parse(txtOrderOK.Text.Trim());
            }

            Cursor.Current = Cursors.WaitCursor;
            // Same SELECT as LoadOrderOKEtebar, except that ErrorDesc is '' and the centre check
            // uses OR. A developer session therefore sees every centre listed in
            // I_UserTypeInvAllow.
            DataTable dt = Utility.DataAdapter(@" 
SELECT t2.pay,t2.BaseNo,t1.RDBaseNo,StrDate,t1.BaseDate, CAST(CASE WHEN t1.Desc3 = '1' THEN 1 ELSE 0 END AS BIT) AS Desc3,TGCode ,t1.FinancYear,t1.InvCode,DetailCode1,DetailCode2,v.InvName,t1.idGRDB,
c.DetailAccDesc CustomerName,z.DetailAccDesc VisitorName,u.UserName,t2.SumPrice,'' as   ErrorDesc  FROM dbo.GRDBHeader t1 INNER JOIN
dbo.Inventory v ON v.InvCode = t1.InvCode INNER JOIN dbo.A_DetailAccIdent c ON c.DetailAccCode = t1.DetailCode1
 INNER JOIN dbo.A_DetailAccIdent z ON z.DetailAccCode = t1.DetailCode2  
 left outer join z_users u on u.usercode=t1.usercode inner join
(SELECT TypeNo,FinancYear,RDBaseNo,SUM(Amount*Fee) SumPrice,BaseNo,ROUND(SUM(Amount*Fee*CAST(REPLACE(ISNULL(ItemDesc1,''),'*0','') AS INT))/SUM(Amount*Fee) ,0) pay 
FROM GoodRDBaseV WHERE TypeNo = 1801 And  CompFlag=0 and BaseDate between " +
                DateConvert.DtoN(jalnetixCalendar1.TextDate) + " and " + DateConvert.DtoN(jalnetixCalendar2.TextDate) + subProd + @"
GROUP BY TypeNo,FinancYear,RDBaseNo,BaseNo) t2 on t1.FinancYear=t2.FinancYear and t1.TypeNo=t2.TypeNo and t1.RDBaseNo=t2.RDBaseNo 
WHERE  t1.TypeNo=1801  and (t1.invcode in (SELECT distinct I_UserTypeInvAllow.InvCode
FROM            Z_UserSys INNER JOIN
                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode
WHERE
((Z_UserSys.UserCode =" + JMPUB.Pub1.MyUserCode + @")   AND (I_UserTypeInvAllow.AllowFlag = 1) and (I_UserTypeInvAllow.SysCode=1))                                                          
 Or ('True'='" + JMPUB.Pub1.objConnect.DeveloperFlag.ToString() + @"')
))  and  
BaseDate between " + DateConvert.DtoN(jalnetixCalendar1.TextDate) + " and " + DateConvert.DtoN(jalnetixCalendar2.TextDate) +
                Filter + @" ");
            // Binds first, so RowCount below reflects the new rows.
            gridOkOrder.DataSource = dt;
            // The editors are set up only when rows came back. With no rows, a message is shown
            // instead.
            if (gridOkOrder.RowCount != 0)
            {
                //'---------------------دارد یا ندارد------------------------
                string[] lst = new string[] { "دارد", "ندارد" };
                gridOkOrder.RootTable.Columns["Jayeze"].HasValueList = true;
                gridOkOrder.RootTable.Columns["Jayeze"].ValueList.PopulateValueList(lst);
                gridOkOrder.RootTable.Columns["Jayeze"].EditType = Janus.Windows.GridEX.EditType.DropDownList;
                //'---------------------نام روش تسویه------------------------
                gridOkOrder.RootTable.Columns["TGCode"].BoundMode = ColumnBoundMode.Bound;
                gridOkOrder.RootTable.Columns["TGCode"].HasValueList = true;
                gridOkOrder.RootTable.Columns["TGCode"].ValueList.Clear();
                // TGCode values in the grid are matched against these keys. The added null row
                // maps DBNull to the "نامشخص" label.
                GridEXValueListItemCollection vlist = gridOkOrder.RootTable.Columns["TGCode"].ValueList;
                DataTable dtTg = new DataTable();
                // Settlement groups allowed for type 1801 come from TypeGroupsAccess joined to
                // TypeGroups on Id.
                dtTg = Utility.DataAdapter("SELECT TG.TGCode,TGname FROM dbo.TypeGroupsAccess TGA INNER JOIN dbo.TypeGroups TG ON TGA.Id = TG.Id  WHERE  TypeNo = 1801");
                DataRow dNull = dtTg.NewRow();
                dNull["TGCode"] = System.DBNull.Value;
                dNull["TGName"] = "نامشخص";
                dtTg.Rows.Add(dNull);
                for (int I = 0; I <= dtTg.Rows.Count - 1; I++)
                {
                    vlist.Add(dtTg.Rows[I]["TGCode"], dtTg.Rows[I]["TGName"].ToString());
                }

                Cursor.Current = Cursors.Default;
            }
            else
            {
                MessageBox.Show("اطلاعاتی جهت نمایش موجود نیست");
            }
        }

        /// <summary>
        /// Refreshes the request grid with the current filters.
        /// </summary>
        private void radMenuItem1_Click(object sender, EventArgs e)
        {
            LoadOrder();
        }

        /// <summary>
        /// Opens the selected request in FrmOrderEntry with showtype 2, passing its ids, parties,
        /// number and dates, then reloads the grid so saved changes show. Only a record row is
        /// acted on; group and total rows are ignored.
        /// </summary>
        private void radMenuItem3_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            { 
                if (gridBasket.CurrentRow != null)
                { 
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    { 
                        var f = new FrmOrderEntry();
                        f.showtype = 2;
                        // int.Parse requires idGRDB, RDBaseNo and BaseDate to be whole numbers,
                        // which the LoadOrder columns provide.
                        f.orderid = int.Parse(gridBasket.GetValue("idGRDB").ToString());
                        f.DSID = gridBasket.GetValue("InvCode").ToString();
                        f.DSName = gridBasket.GetValue("InvName").ToString();
                        f.Customer = gridBasket.GetValue("DetailCode1").ToString();
                        f.CustomerName = gridBasket.GetValue("CustomerName").ToString();
                        f.VisitorID = gridBasket.GetValue("DetailCode2").ToString();
                        f.VisitorName = gridBasket.GetValue("VisitorName").ToString();
                        f.RDBaseNo = int.Parse(gridBasket.GetValue("RDBaseNo").ToString());
                        f.OrderDate = gridBasket.GetValue("StrDate").ToString();
                        f.BaseDate = int.Parse(gridBasket.GetValue("BaseDate").ToString());
                        f.ShowDialog();
                        LoadOrder();
                    }
                }
            }
        }

        /// <summary>
        /// Opens an empty FrmOrderEntry (showtype 1) for a new request, and reloads afterwards
        /// whether or not one was saved.
        /// </summary>
        private void radMenuItem2_Click(object sender, EventArgs e)
        {
            var f = new FrmOrderEntry();
            f.showtype = 1;
            f.ShowDialog();
            LoadOrder();
        }

        private void radMenuItem4_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                {
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        if (MessageBox.Show("آیا برای حذف درخواست انتخابی مطمئن هستید؟", "سوال",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                            MessageBoxOptions.RightAlign) == DialogResult.No)
                            return;

                        // Four parameters: two outputs filled by the procedure and two inputs. The
                        // output @ErrorMessage needs Size set, because a variable-length output
                        // parameter with size 0 cannot return text.
                        SqlParameter[] _ParametersReturn = new SqlParameter[4];
                        for (int i1 = 0; i1 < _ParametersReturn.Length; i1++)
                        {
                            _ParametersReturn[i1] = new SqlParameter();
                        }
                        _ParametersReturn[0].Value = 0;
                        _ParametersReturn[0].ParameterName = "@OK";
                        _ParametersReturn[0].SqlDbType = SqlDbType.Int;
                        _ParametersReturn[0].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Value = 0;
                        _ParametersReturn[1].ParameterName = "@ErrorMessage";
                        _ParametersReturn[1].SqlDbType = SqlDbType.NVarChar;
                        _ParametersReturn[1].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Size = 300;
                        _ParametersReturn[2].Value = gridBasket.GetValue("RDBaseNo").ToString();
                        _ParametersReturn[2].ParameterName = "@RDBaseNo";
                        _ParametersReturn[2].SqlDbType = SqlDbType.Int;
                        _ParametersReturn[3].Value = gridBasket.GetValue("StrDate").ToString();
                        _ParametersReturn[3].ParameterName = "@OrderDate";
                        _ParametersReturn[3].SqlDbType = SqlDbType.NVarChar;

                        // Utility.ExecuteNonQuery runs the procedure on the shared connection, and
                        // the output values are read back from the same array afterwards.
                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_Order", _ParametersReturn);
                        if (int.Parse(_ParametersReturn[0].Value.ToString()) == 0)
                        {
                            MessageBox.Show(_ParametersReturn[1].Value.ToString());
                            return;
                        }
                        else
                        {
                            LoadOrder();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Opens the selected request in FrmOrderEntry with showtype 3, passing only its id and
        /// parties, then reloads the grid.
        /// </summary>
        private void radMenuItem5_Click(object sender, EventArgs e)
        {
            
            
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                { 
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        var f = new FrmOrderEntry();
                        f.showtype = 3;
                        f.orderid = int.Parse(gridBasket.GetValue("idGRDB").ToString());
                        f.DSID = gridBasket.GetValue("InvCode").ToString();
                        f.DSName = gridBasket.GetValue("InvName").ToString();
                        f.Customer = gridBasket.GetValue("DetailCode1").ToString();
                        f.CustomerName = gridBasket.GetValue("CustomerName").ToString();
                        f.VisitorID = gridBasket.GetValue("DetailCode2").ToString();
                        f.VisitorName = gridBasket.GetValue("VisitorName").ToString();
                        f.ShowDialog();
                        LoadOrder();
                    }
                }
            }
        }

        /// <summary>
        /// Exports the request grid through Utility.showExcel.
        /// </summary>
        private void radMenuItem6_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridBasket, false);
        }

        private void radMenuItem7_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                { 
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        if (MessageBox.Show(" آیا برای تایید درخواست  :  " + gridBasket.GetValue("RDBaseNo").ToString() +
                            "  مطمئن هستید؟  ",
                            "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                            MessageBoxOptions.RightAlign) == DialogResult.No)
                            return;

                        SqlParameter[] _ParametersReturn = new SqlParameter[5];
                        for (int i1 = 0; i1 < _ParametersReturn.Length; i1++)
                        {
                            _ParametersReturn[i1] = new SqlParameter();
                        }
                        _ParametersReturn[0].Value = 0;
                        _ParametersReturn[0].ParameterName = "@OK";
                        _ParametersReturn[0].SqlDbType = SqlDbType.Int;
                        _ParametersReturn[0].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Value = 0;
                        _ParametersReturn[1].ParameterName = "@ErrorMessage";
                        _ParametersReturn[1].SqlDbType = SqlDbType.NVarChar;
                        _ParametersReturn[1].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Size = 300;
                        _ParametersReturn[2].Value = gridBasket.GetValue("RDBaseNo").ToString();
                        _ParametersReturn[2].ParameterName = "@RDBaseNo";
                        _ParametersReturn[2].SqlDbType = SqlDbType.Int;
                        _ParametersReturn[3].Value = gridBasket.GetValue("FinancYear").ToString();
                        _ParametersReturn[3].ParameterName = "@FinancYear";
                        _ParametersReturn[3].SqlDbType = SqlDbType.NVarChar;
                        // MyUserCode is a string passed to an Int parameter. SqlClient converts it
                        // when the command executes, as it does for the RDBaseNo text above.
                        _ParametersReturn[4].Value = JMPUB.Pub1.MyUserCode;
                        _ParametersReturn[4].ParameterName = "@UserCode";
                        _ParametersReturn[4].SqlDbType = SqlDbType.Int;

                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Ins_OrderOk",
                            _ParametersReturn);
                        if (int.Parse(_ParametersReturn[0].Value.ToString()) == 0)
                        {
                            MessageBox.Show(_ParametersReturn[1].Value.ToString());
                            return;
                        }
                        else
                        {
                            LoadOrder();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Prints the selected request with report Form\235008.rpt under Pub1.RepPath, reading
        /// G_vwGRDB_BaseRep for its RDBaseNo, FinancYear and type 1805. radMenuItem14_Click prints
        /// a confirmed request with the same report and type 1801.
        /// </summary>
        private void radMenuItem8_Click(object sender, EventArgs e)
        {
            if (gridBasket.RowCount > 0)
            {
                if (gridBasket.CurrentRow != null)
                { 
                    if (gridBasket.CurrentRow.RowType == RowType.Record)
                    {
                        DocReport.WindowShowPrintSetupBtn = true;
                        // After FrmSalesManager_Load, Pub1.RepPath ends in a backslash, so the
                        // relative file name can be appended directly.
                        DocReport.ReportFileName = Pub1.RepPath + @"Form\235008.rpt";
                        clsConnect obj = new clsConnect();
                        DocReport.Connect = obj.RepCon;

                        DocReport.SQLQuery = "SELECT * FROM G_vwGRDB_BaseRep  WHERE  RDBaseNo=" +
                                                  gridBasket.GetValue("RDBaseNo").ToString() + " and FinancYear='" + gridBasket.GetValue("FinancYear").ToString() +
                                                  "' and TypeNo=1805 ";

                        DocReport.Action = 1; // مشاهده گزارش قبل از چاپ
                    }
                }
            }
        }

        /// <summary>
        /// Closes the form.
        /// </summary>
        private void radMenuItem9_Click(object sender, EventArgs e)
        {
            Close();
        }

        #endregion

        #region --------------------------تایید سفارش------------------

        /// <summary>
        /// This handler and radMenuRetNoEtebar both load without computing credit; radMenuRetEtebar
        /// computes it.
        /// </summary>
        private void radMenuRetMain_Click(object sender, EventArgs e)
        {
            LoadOrderOKNoEtebar();
        }

        private void radMenuRetEtebar_Click(object sender, EventArgs e)
        {
            LoadOrderOKEtebar();
        }

        private void radMenuRetNoEtebar_Click(object sender, EventArgs e)
        {
            LoadOrderOKNoEtebar();
        }

        /// <summary>
        /// Shows the details of the selected confirmed request in FrmShowOrderDetail, the same form
        /// gridFact_LinkClicked opens from an invoice's request number.
        /// </summary>
        private void radMenuItem11_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                { 
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    {
                        var f = new FrmShowOrderDetail();
                        f.orderid = int.Parse(gridOkOrder.GetValue("idGRDB").ToString());
                        f.DSID = gridOkOrder.GetValue("InvCode").ToString();
                        f.InvCode = gridOkOrder.GetValue("InvCode").ToString();
                        f.DSName = gridOkOrder.GetValue("InvName").ToString();
                        f.Customer = gridOkOrder.GetValue("DetailCode1").ToString();
                        f.CustomerName = gridOkOrder.GetValue("CustomerName").ToString();
                        f.VisitorID = gridOkOrder.GetValue("DetailCode2").ToString();
                        f.VisitorName = gridOkOrder.GetValue("VisitorName").ToString();
                        f.Fy = (gridOkOrder.GetValue("FinancYear").ToString());
                        f.ShowDialog();
                    }
                }
            }
        }

        /// <summary>
        /// Exports the confirmed-request grid through Utility.showExcel.
        /// </summary>
        private void radMenuItem12_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridOkOrder, false);
        }

        /// <summary>
        /// Issues invoices, one at a time, for the rows of gridOkOrder whose cell at index 1 holds
        /// true. For each row it checks that no line is already completed, recomputes the credit
        /// text and blocks requests with a credit problem. It then asks for confirmation, saves
        /// TGCode, collects prize detail ids (some chosen in FrmPrizeSelectInFact) and calls
        /// I_spDRFactInsertFinal. radMenu2 is disabled for the whole run and re-enabled on every
        /// exit.
        /// </summary>
        private void radMenuItem13_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                radMenu2.Enabled = false;
                Cursor = Cursors.WaitCursor;
                for (var i = 0; i < gridOkOrder.RowCount; i++)
                {
                    // Setting Row moves the current row, so the GetValue calls below read row i.
                    gridOkOrder.Row = i;
                    if (gridOkOrder.CurrentRow != null && gridOkOrder.CurrentRow.Cells[1].Value != null)
                    {
                        if ((bool) gridOkOrder.CurrentRow.Cells[1].Value)
                        {
                            if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                            {
                                // Any GoodRDBaseV line with a non-zero CompeletedAmount means an
                                // invoice was already issued. That stops the whole run with a
                                // message, not just this row.
                                if (Utility.DataAdapter(" SELECT DISTINCT  RDBaseNo FROM dbo.GoodRDBaseV  GB WHERE CompeletedAmount <> 0   AND  idGRDB = " +
                                    gridOkOrder.GetValue("idGRDB").ToString()).Rows.Count <= 0)
                                {
                                    // Refreshes ErrorDesc before the test below, so the test uses
                                    // the current credit state rather than the one from loading.
                                    gridOkOrder.CurrentRow.Cells["ErrorDesc"].Value = LoadOrderOKEtebarWithOrderId(
                                    gridOkOrder.GetValue("idGRDB").ToString(), gridOkOrder.GetValue("BaseDate").ToString(), gridOkOrder.CurrentRow.RowIndex, gridOkOrder.RootTable.Columns["ErrorDesc"].Index);                             
                                    //اگر تسویه نقدی باشد و دارای تخلف نباشد باید بدون بررسی راستی آزمایی جدید فاکتور صادر شود
                                    if ((gridOkOrder.GetValue("TGCode") is short ? (short)gridOkOrder.GetValue("TGCode") : 1) != 115
                                        && (gridOkOrder.GetValue("TGCode") is short ? (short)gridOkOrder.GetValue("TGCode") : 1) != 116)
                                    {
                                        // A TGCode that is not a short counts as 1. Example:
                                        // TGCode 115 skips this credit test. For a non-developer,
                                        // TGCode 3 with Desc3 false and an ErrorDesc other than
                                        // "^_^" shows the message and moves on to the next row.
                                        if (!JMPUB.Pub1.objConnect.DeveloperFlag
                                            && !((bool)gridOkOrder.GetValue("Desc3")) &&
                                            gridOkOrder.GetValue("ErrorDesc").ToString().Trim() != "^_^")
                                        {
                                            MessageBox.Show(" تایید درخواست " + gridOkOrder.GetValue("RDBaseNo") +
                                                "دارای خطای اعتبارات می باشد لطفا قبل از صدور تاییدیه کسب گردد");
                                            continue;
                                        }
                                    }


                                    // Answering No ends the whole run, leaving later rows
                                    // untouched.
                                    if (MessageBox.Show("  آیا برای ثبت فاکتور اتوماتیک تایید درخواست به شماره " +@" :  " + gridOkOrder.GetValue("RDBaseNo") +@" " +
                            @" مطمئن هستید؟  ", @"سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.No)
                                    {
                                        #region بروزر سانی و پرداخت جوایز
                                        // Stores the TGCode chosen in the grid on the header
                                        // before the invoice is built; a value that is not a short
                                        // stores 1.
                                        string sSql = " Update  GRDBHeader Set TGCode = " +(gridOkOrder.GetValue("TGCode") is short ? (short)gridOkOrder.GetValue("TGCode") : 1)
                                                      + " where idGRDB = " + gridOkOrder.GetValue("idGRDB");
                                        int _Counts = Utility.ExecuteNonQuery(Utility.cnn, CommandType.Text, sSql);
                                        var dtprize = new DataTable();
                                        // dtprize matches the table type dbo.PrizeDetailID passed
                                        // as @dtprize below: a single int column of prize detail
                                        // ids.
                                        dtprize.Columns.Add("PrizeDetailID",typeof(int));
                                        SqlParameter[] _Parameterssp = new SqlParameter[1];
                                        for (int i1 = 0; i1 < _Parameterssp.Length; i1++)
                                        {
                                            _Parameterssp[i1] = new SqlParameter();
                                        }
                                        //-----------------
                                        _Parameterssp[0].Value = gridOkOrder.GetValue("idGRDB").ToString(); 
                                        _Parameterssp[0].ParameterName = "@IdGrdb";
                                        _Parameterssp[0].SqlDbType = SqlDbType.Int;
                                        //-----------------
                                        var dt = new DataTable();
                                        // Takes the first result table of
                                        // S_Get_SalesPromotionInFactor for this request.
                                        dt = Utility.ExecuteDataset(Utility.cnn, CommandType.StoredProcedure, "S_Get_SalesPromotionInFactor",
                                            _Parameterssp).Tables[0];
                                        dtprize.Rows.Clear();
                                        #region تخفیف ها و جوایز نقدی
                                        // PrizeType 1 rows go straight into the prize list. Each
                                        // id is added as text through + "" and converted by the
                                        // int column.
                                        var rows = dt.Select("PrizeType=1");
                                        if (rows.Length > 0)
                                        {
                                            //جوایز نقدی یا تخفیف نقدی
                                            foreach (DataRow s in rows)
                                            {
                                                dtprize.Rows.Add(new object[] { s["PrizeDetailID"] + "" });
                                            }
                                        }
                                        #endregion
                                        // Every row whose PrizeType is not -1 is offered in the
                                        // selection dialog with its goods, quantities and
                                        // payments. The ids the user picks are appended to the
                                        // same prize list.
                                        rows = dt.Select("PrizeType <> -1");
                                        if (rows.Length > 0)
                                        {
                                            //مشخص کردن نوع کالای جوایز فاکتوری
                                            var dtprize2 = new DataTable();
                                            dtprize2.Columns.Add("GoodCode");
                                            dtprize2.Columns.Add("GoodName");
                                            dtprize2.Columns.Add("ProQty");
                                            dtprize2.Columns.Add("ProAmount");
                                            dtprize2.Columns.Add("ProPayment");
                                            dtprize2.Columns.Add("PrizeDetailID");
                                            dtprize2.Columns.Add("PrizeID", typeof(int));
                                            foreach (DataRow s in rows)
                                            {
                                                var dr = dtprize2.NewRow();
                                                dr["GoodCode"] = s["GoodCode"];
                                                dr["GoodName"] = s["GoodName"];
                                                dr["ProQty"] = s["ProQty"];
                                                dr["ProAmount"] = s["ProAmount"];
                                                dr["ProPayment"] = s["ProPayment"];
                                                dr["PrizeDetailID"] = s["PrizeDetailID"];
                                                dr["PrizeID"] = s["PrizeID"];
                                                dtprize2.Rows.Add(dr);
                                            }
                                            if (dtprize2.Rows.Count > 0)
                                            {
                                                var f = new FrmPrizeSelectInFact();
                                                var prizes = new DataTable();
                                                prizes.Columns.Add("PrizeDetailID", typeof(int));
                                                // Prize ids already recorded for this confirmation
                                                // without an invoice number are handed to the dialog
                                                // as dtprize.
                                                prizes = Utility.DataAdapter(" select distinct PrizeDetailID from S_SalesPromotion where orderokid=" + gridOkOrder.GetValue("idGRDB") + " and factno is null");
                                                f.dtprize = prizes;
                                                f.dt = dtprize2;
                                                Cursor = Cursors.Default;
                                                f.ShowDialog();
                                                Cursor = Cursors.WaitCursor;
                                                // Closing the dialog without confirming stops the
                                                // whole run.
                                                if (!f.DialogStatus)
                                                {
                                                    Cursor = Cursors.Default;
                                                    radMenu2.Enabled = true;
                                                    return;
                                                }
                                                // Clears the table that was handed to the dialog,
                                                // then appends the picked ids to the prize list.
                                                prizes.Clear();
                                                for (int x = 0; x < f.prizedetailid.Length; x++)
                                                {
                                                    dtprize.Rows.Add(new object[] {f.prizedetailid[x] + ""});
                                                }
                                            }
                                        }

                                        //ثبت فاکتور
                                        SqlParameter[] _Parameters = new SqlParameter[9];
                                        for (int i1 = 0; i1 < _Parameters.Length; i1++)
                                        {
                                            _Parameters[i1] = new SqlParameter();
                                        }
                                        //-----------------
                                        _Parameters[0].Value = gridOkOrder.GetValue("idGRDB").ToString();
                                        _Parameters[0].ParameterName = "@InidBase";
                                        _Parameters[0].SqlDbType = SqlDbType.Int;
                                        //-----------------
                                        _Parameters[1].Value = gridOkOrder.GetValue("BaseDate").ToString();
                                        _Parameters[1].ParameterName = "@FactDate";
                                        _Parameters[1].SqlDbType = SqlDbType.Int;
                                        //-----------------
                                        _Parameters[2].Value = 0;
                                        _Parameters[2].ParameterName = "@Margin";
                                        _Parameters[2].SqlDbType = SqlDbType.Int;
                                        //-----------------------------
                                        _Parameters[3].Value = Convert.ToInt32(Utility.NullCheck(gridOkOrder.GetValue("Delay"), "") == null ? "0" : gridOkOrder.GetValue("Delay"));
                                        // A null Delay becomes 0. Otherwise the cell value goes
                                        // through Convert.ToInt32, so typed text must be a whole
                                        // number.
                                        _Parameters[3].ParameterName = "@InDelayFact";
                                        _Parameters[3].SqlDbType = SqlDbType.Int;
                                        //------------------
                                        _Parameters[4].Value = Convert.ToInt32((string)Utility.NullCheck(gridOkOrder.GetValue("Jayeze"), "دارد") == "دارد" ? 1 : 0);
                                        // @Award is 1 when Jayeze is "دارد" and 0 otherwise.
                                        // "دارد" is also the fallback passed to NullCheck for an
                                        // empty cell.
                                        _Parameters[4].ParameterName = "@Award";
                                        _Parameters[4].SqlDbType = SqlDbType.Int;
                                        //----------------
                                        _Parameters[5].Value = "";
                                        _Parameters[5].ParameterName = "@ErrDesc";
                                        _Parameters[5].SqlDbType = SqlDbType.NVarChar;
                                        _Parameters[5].Direction = ParameterDirection.Output;
                                        _Parameters[5].Size = 500;
                                        //--------------------
                                        _Parameters[6].Value = 0;
                                        _Parameters[6].ParameterName = "@Ok";
                                        _Parameters[6].SqlDbType = SqlDbType.Int;
                                        _Parameters[6].Direction = ParameterDirection.Output;
                                        //---------------
                                        _Parameters[7].Value = Pub1.MyUserCode;
                                        _Parameters[7].ParameterName = "@UserCode";
                                        _Parameters[7].SqlDbType = SqlDbType.Int;
                                        //============
                                        _Parameters[8].Value = dtprize; 
                                        // A Structured parameter with a TypeName sends the
                                        // DataTable as a table-valued parameter. Its columns must
                                        // match dbo.PrizeDetailID in order and type.
                                        _Parameters[8].ParameterName = "@dtprize";
                                        _Parameters[8].SqlDbType = SqlDbType.Structured;
                                        _Parameters[8].TypeName = "dbo.PrizeDetailID";
                                        //===================
                                        

                                        try
                                        {
                                            // A database exception shows its message and moves on
                                            // to the next row. The TGCode update above stays in
                                            // place.
                                            Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "I_spDRFactInsertFinal", _Parameters);
                                        }
                                        catch (Exception exception)
                                        {
                                            MessageBox.Show(exception.Message);
                                            continue;
                                        }
                                        #endregion
                                        // For this procedure, @Ok 0 is read as success. This is
                                        // the reverse of S_Del_Order, S_Ins_OrderOk, S_Del_OrderOk
                                        // and S_Return_OrderOk in this form, where 0 means
                                        // failure.
                                        if (int.Parse(_Parameters[6].Value.ToString()) == 0)
                                        {
                                            #region --------------------آپدیت بروزرسانی----------
                                            // After success, Desc3 is set to '1', TGCode is
                                            // written again, and the grid is reloaded.
                                            sSql = " Update  GRDBHeader Set Desc3 =" + ((bool)gridOkOrder.GetValue("Desc3") ? @"'1'" : "'1'")
                                                            + @", TGCode = " + (gridOkOrder.GetValue("TGCode") is short ? (short)gridOkOrder.GetValue("TGCode") : 1)
                                                            + @" where idGRDB = " + gridOkOrder.GetValue("idGRDB");
                                            _Counts = Utility.ExecuteNonQuery(Utility.cnn, CommandType.Text, sSql);
                                            #endregion
                                            gridOkOrder.CurrentRow.Cells["Desc3"].Value = true;
                                            MessageBox.Show("فاکتور با موفقیت ثبت شد");
                                            LoadOrderOKNoEtebar();
                                        }
                                        else
                                        { MessageBox.Show(_Parameters[5].Value.ToString());}
                                    }
                                    else
                                    {
                                        Cursor.Current = Cursors.Default;
                                        radMenu2.Enabled = true;
                                        return;
                                    }
                                }
                                
                                else
                                {
                                    // Reached when the completed-line check finds that an invoice
                                    // was already issued.
                                    Cursor.Current = Cursors.Default;
                                    radMenu2.Enabled = true;
                                    MessageBox.Show("برای این تایید درخواست فاکتور صادر شده است");
                                    return;
                                }

                            }
                        }
                    }
                }
                // Normal end after all rows: the menu and cursor are restored.
                radMenu2.Enabled = true;
                Cursor = Cursors.Default;
                
            }
            
        }

        /// <summary>
        /// Prints the selected confirmed request with the same form report as radMenuItem8_Click,
        /// for document type 1801.
        /// </summary>
        private void radMenuItem14_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                {
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    {
                        DocReport.WindowShowPrintSetupBtn = true;
                        DocReport.ReportFileName = Pub1.RepPath + @"Form\235008.rpt";
                        clsConnect obj = new clsConnect();
                        DocReport.Connect = obj.RepCon;

                        DocReport.SQLQuery =
                            "SELECT * FROM G_vwGRDB_BaseRep  WHERE  RDBaseNo=" +
                            gridOkOrder.GetValue("RDBaseNo").ToString() + " and FinancYear='" +
                            gridOkOrder.GetValue("FinancYear").ToString() + "' and TypeNo=1801";

                        DocReport.Action = 1; // مشاهده گزارش قبل از چاپ
                    }
                }
            }
        }

        /// <summary>
        /// Prints each checked invoice of gridFact through the Invoice class, using the rows of
        /// dbo.FactfnChapInv_NewMaliVisit for that invoice and the first CompanyName in Z_Config.
        /// The first pass collects the checked invoice numbers and stops with a message if they
        /// span more than one centre. The second pass builds one Invoice per checked row.
        /// radMenuItem33, radMenuItem32 and radMenuItem26 follow the same steps with other table
        /// functions.
        /// </summary>
        private void radMenuItem10_Click(object sender, EventArgs e)
        {
            string cc = "0";
            string cc2 = "0";
            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                {
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridFact.RowCount; i++)
                        {
                            if (gridFact.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridFact.GetRow(i).IsChecked)
                                {
                                    // cc starts as "0" and gains ",FactNo" for each checked row,
                                    // for example "0,501,502". Later, cc != "0" means at least one
                                    // row was checked. cc2 remembers the first centre seen.
                                    cc = cc + "," + gridFact.GetRow(i).Cells["FactNo"].Value.ToString();
                                    if (cc2 != "0")
                                    {
                                        if (cc2 != gridFact.GetRow(i).Cells["InvCode"].Value.ToString())
                                        {
                                            MessageBox.Show("فاکتورهای انتخابی بایستی از یک مرکز توزیع باشند");
                                            return;
                                        }
                                    }

                                    cc2 = gridFact.GetRow(i).Cells["InvCode"].Value.ToString();
                                }
                            }
                        }
                    }
                }
            }

            // The second pass walks the rows again. By now, cc serves only as the test that
            // something was checked.
            if (cc != "0")
            {
                var objConnect = new clsConnect();
                for (int i = 0; i < gridFact.RowCount; i++)
                {
                    if (gridFact.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridFact.GetRow(i).IsChecked)
                        {
                            // The invoice's FactDate is passed as both the start and end of the
                            // range, along with its centre and number. The ordering keeps goods
                            // grouped by GoodFlag, GId and GoodCode.
                            DataTable dt = Utility.DataAdapter(@"SELECT * FROM   dbo.FactfnChapInv_NewMaliVisit (12, " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                               ", " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                               ", " + gridFact.GetRow(i).Cells["InvCode"].Value.ToString() +
                                                               ",'" + gridFact.GetRow(i).Cells["FactNo"].Value.ToString() + "') FactVuchapinv  ORDER BY FactNo,GoodFlag Asc, GId ,GoodCode");
                            // The company name is read again for every invoice printed.
                            DataTable dt2 = Utility.DataAdapter(@"SELECT TOP 1 CompanyName  FROM Z_Config");
                            string CompanyName = dt2.Rows[0]["CompanyName"].ToString();
                            // The object is not used after construction, so whatever it shows or
                            // prints is started by its constructor.
                            Invoice Invoice = new Invoice(dt, 1, CompanyName);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same flow as radMenuItem10_Click, reading dbo.FactfnChapInv_NewMaliSale.
        /// </summary>
        private void radMenuItem33_Click(object sender, EventArgs e)
        {
            string cc = "0";
            string cc2 = "0";
            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                {
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridFact.RowCount; i++)
                        {
                            if (gridFact.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridFact.GetRow(i).IsChecked)
                                {
                                    cc = cc + "," + gridFact.GetRow(i).Cells["FactNo"].Value.ToString();
                                    if (cc2 != "0")
                                    {
                                        if (cc2 != gridFact.GetRow(i).Cells["InvCode"].Value.ToString())
                                        {
                                            MessageBox.Show("فاکتورهای انتخابی بایستی از یک مرکز توزیع باشند");
                                            return;
                                        }
                                    }

                                    cc2 = gridFact.GetRow(i).Cells["InvCode"].Value.ToString();
                                }
                            }
                        }
                    }
                }
            }

            if (cc != "0")
            {
                var objConnect = new clsConnect();
                for (int i = 0; i < gridFact.RowCount; i++)
                {
                    if (gridFact.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridFact.GetRow(i).IsChecked)
                        {
                            DataTable dt = Utility.DataAdapter(@"SELECT * FROM   dbo.FactfnChapInv_NewMaliSale (12, " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                               ", " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                               ", " + gridFact.GetRow(i).Cells["InvCode"].Value.ToString() +
                                                               ",'" + gridFact.GetRow(i).Cells["FactNo"].Value.ToString() + "') FactVuchapinv   ORDER BY FactNo,GoodFlag Asc, GId ,FactVuchapinv.GoodCode");
                            DataTable dt2 = Utility.DataAdapter(@"SELECT TOP 1 CompanyName  FROM Z_Config");
                            string CompanyName = dt2.Rows[0]["CompanyName"].ToString();
                            Invoice Invoice = new Invoice(dt, 1, CompanyName);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same flow as radMenuItem10_Click, reading dbo.FactfnChapInv_NewMaliBuy.
        /// </summary>
        private void radMenuItem32_Click(object sender, EventArgs e)
        {
            string cc = "0";
            string cc2 = "0";
            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                {
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridFact.RowCount; i++)
                        {
                            if (gridFact.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridFact.GetRow(i).IsChecked)
                                {
                                    cc = cc + "," + gridFact.GetRow(i).Cells["FactNo"].Value.ToString();
                                    if (cc2 != "0")
                                    {
                                        if (cc2 != gridFact.GetRow(i).Cells["InvCode"].Value.ToString())
                                        {
                                            MessageBox.Show("فاکتورهای انتخابی بایستی از یک مرکز توزیع باشند");
                                            return;
                                        }
                                    }

                                    cc2 = gridFact.GetRow(i).Cells["InvCode"].Value.ToString();
                                }
                            }
                        }
                    }
                }
            }

            if (cc != "0")
            {
                var objConnect = new clsConnect();
                for (int i = 0; i < gridFact.RowCount; i++)
                {
                    if (gridFact.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridFact.GetRow(i).IsChecked)
                        {
                            DataTable dt = Utility.DataAdapter(@"SELECT * FROM   dbo.FactfnChapInv_NewMaliBuy (12, " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                               ", " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                               ", " + gridFact.GetRow(i).Cells["InvCode"].Value.ToString() +
                                                               ",'" + gridFact.GetRow(i).Cells["FactNo"].Value.ToString() + "') FactVuchapinv  ORDER BY FactNo,GoodFlag Asc, GId ,FactVuchapinv.GoodCode");
                            DataTable dt2 = Utility.DataAdapter(@"SELECT TOP 1 CompanyName  FROM Z_Config");
                            string CompanyName = dt2.Rows[0]["CompanyName"].ToString();
                            Invoice Invoice = new Invoice(dt, 1, CompanyName);
                        }
                    }
                }
            }
        }

        private void radMenuItem30_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Lets the user pick a font for gridOkOrder. The dialog starts at the grid's font, and its
        /// Font is applied afterwards; after a cancel, that is the unchanged starting font.
        /// </summary>
        private void تغییرفونتToolStripMenuItem_Click(object sender, EventArgs e)
        {
            var fontd = new FontDialog {Font = gridOkOrder.Font};
            fontd.ShowDialog();
            gridOkOrder.Font = fontd.Font;
        }

        #endregion

        #region --------------------------فاکتور------------------

        /// <summary>
        /// Refreshes the invoice grid with the current filters.
        /// </summary>
        private void radMenuItem16_Click(object sender, EventArgs e)
        {
            LoadFact();
        }

        /// <summary>
        /// Shows the selected invoice in FrmShowFactDetail, the same dialog the FactNo link opens.
        /// </summary>
        private void radMenuItem17_Click(object sender, EventArgs e)
        {
            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                { 
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    {
                        var f = new FrmShowFactDetail();
                        // The invoice number goes into orderid, and FinancYear tells apart equal
                        // numbers from different years.
                        f.orderid = int.Parse(gridFact.GetValue("FactNo").ToString());
                        f.FinanceYear = gridFact.GetValue("FinancYear").ToString();
                        f.DSID = gridFact.GetValue("InvCode").ToString();
                        f.DSName = gridFact.GetValue("InvName").ToString();
                        f.Customer = gridFact.GetValue("DetailCode1").ToString();
                        f.CustomerName = gridFact.GetValue("DetailDesc1").ToString();
                        f.VisitorID = gridFact.GetValue("DetailCode2").ToString();
                        f.VisitorName = gridFact.GetValue("DetailDesc2").ToString();
                        f.ShowDialog();
                    }
                }
            }
        }

        private void radMenuItem18_Click(object sender, EventArgs e)
        {
            // Exports the invoice grid through Utility.showExcel.
            Utility.showExcel(gridFact, false);
        }

        /// <summary>
        /// Prints one combined mainsalefactkoli.rpt report for the invoice rows that are selected
        /// (highlighted), not checked. The selected rows must share a centre. The whole list, for
        /// example '0,501,502', goes to FactfnChapInv_new2 together with the current row's
        /// FactDate, used for both ends of the range, and its InvCode.
        /// </summary>
        private void radMenuItem19_Click(object sender, EventArgs e)
        {
            string cc = "0";
            string cc2 = "0";
            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                {
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    { 
                        for (int i = 0; i < gridFact.RowCount; i++)
                        {
                            if (gridFact.GetRow(i).RowType == RowType.Record)
                            {
                                // A row counts only when its first cell is non-null.
                                if (gridFact.GetRow(i).Cells[0].Value != null)
                                {
                                    if (gridFact.GetRow(i).Selected)
                                    {
                                        cc = cc + "," + gridFact.GetRow(i).Cells["FactNo"].Value.ToString();
                                        if (cc2 != "0")
                                        {
                                            if (cc2 != gridFact.GetRow(i).Cells["InvCode"].Value.ToString())
                                            {
                                                MessageBox.Show("فاکتورهای انتخابی بایستی از یک مرکز توزیع باشند");
                                                return;
                                            }
                                        }
                                        cc2 = gridFact.GetRow(i).Cells["InvCode"].Value.ToString();
                                    }
                                }
                            }
                        }
                    }
                }
            }

            if (cc != "0")
            {
                DocReport.WindowShowPrintSetupBtn = true;
                DocReport.ReportFileName = Pub1.RepPath + @"Form\sale\mainsalefactkoli.rpt";
                clsConnect obj = new clsConnect();
                DocReport.Connect = obj.RepCon;
                DocReport.SQLQuery = "SELECT * FROM   FactfnChapInv_new2 (12, " + gridFact.GetValue("FactDate").ToString() + ", " +
                                          gridFact.GetValue("FactDate").ToString() + ", " + gridFact.GetValue("InvCode").ToString() + ",'" +
                                          cc + @"') FactVuchapinv ORDER BY GId ,GoodCode";

                try
                {
                    DocReport.Action = 1;
                }
                catch (XmlException)
                {
                    MessageBox.Show(DocReport.LastErrorString);
                }
            }
        }

        /// <summary>
        /// Pressing Enter with a non-blank number reloads the invoice grid.
        /// </summary>
        private void txtFactNo_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                if (txtFactNo.Text.Trim() != "")
                {
                    LoadFact();
                }
            }
        }

        /// <summary>
        /// Characters outside '0' to '9' (codes 48 to 57) are marked handled and are not inserted
        /// into the box.
        /// </summary>
        private void txtFactNo_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (!(e.KeyChar >= (Char)48 && e.KeyChar <= (Char)57))
            {
                e.Handled = true;
            }
        }

        #endregion

        #region --------------------------گزارشات------------------

        /// <summary>
        /// Exports the sales-detail report grid through Utility.showExcel.
        /// </summary>
        private void radButton1_Click(object sender, EventArgs e)
        {
            Utility.showExcel(gridRptSalesDetails, false);
        }
        #endregion

        private void radMenuItem21_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                {
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    {
                        if (MessageBox.Show(" آیا برای حذف تایید درخواست  :  " + gridOkOrder.GetValue("RDBaseNo").ToString() +
                            "  مطمئن هستید؟  ",
                            @"سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                            MessageBoxOptions.RightAlign) == DialogResult.No)
                            return;

                        SqlParameter[] _ParametersReturn = new SqlParameter[3];
                        for (int i1 = 0; i1 < _ParametersReturn.Length; i1++)
                        {
                            _ParametersReturn[i1] = new SqlParameter();
                        }
                        _ParametersReturn[0].Value = 0;
                        _ParametersReturn[0].ParameterName = "@OK";
                        _ParametersReturn[0].SqlDbType = SqlDbType.Int;
                        _ParametersReturn[0].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Value = 0;
                        _ParametersReturn[1].ParameterName = "@ErrorMessage";
                        _ParametersReturn[1].SqlDbType = SqlDbType.NVarChar;
                        _ParametersReturn[1].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Size = 300;
                        _ParametersReturn[2].Value = gridOkOrder.GetValue("idGRDB").ToString();
                        _ParametersReturn[2].ParameterName = "@idGRDB";
                        _ParametersReturn[2].SqlDbType = SqlDbType.Int;

                        Utility.ExecuteNonQuery(Utility.cnn, CommandType.StoredProcedure, "S_Del_OrderOk",
                            _ParametersReturn);
                        if (int.Parse(_ParametersReturn[0].Value.ToString()) == 0)
                        {
                            MessageBox.Show(_ParametersReturn[1].Value.ToString());
                            return;
                        }
                        else
                        {
                            LoadOrderOKNoEtebar();
                        }
                    }
                }
            }
        }

        private void radMenuItem22_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                {
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    {
                        if (MessageBox.Show(" آیا برای برگشت تایید درخواست  :  " + gridOkOrder.GetValue("RDBaseNo").ToString() +
                            "  مطمئن هستید؟  ",
                            @"سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                            MessageBoxOptions.RightAlign) == DialogResult.No)
                            return;

                        SqlParameter[] _ParametersReturn;
                        _ParametersReturn = new SqlParameter[3];
                        for (int i1 = 0; i1 < _ParametersReturn.Length; i1++)
                        {
                            _ParametersReturn[i1] = new SqlParameter();
                        }

                        _ParametersReturn[0].Value = 0;
                        _ParametersReturn[0].ParameterName = "@OK";
                        _ParametersReturn[0].SqlDbType = SqlDbType.Int;
                        _ParametersReturn[0].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Value = 0;
                        _ParametersReturn[1].ParameterName = "@ErrorMessage";
                        _ParametersReturn[1].SqlDbType = SqlDbType.NVarChar;
                        _ParametersReturn[1].Direction = ParameterDirection.Output;
                        _ParametersReturn[1].Size = 300;
                        _ParametersReturn[2].Value = gridOkOrder.GetValue("idGRDB").ToString();
                        _ParametersReturn[2].ParameterName = "@idGRDB";
                        _ParametersReturn[2].SqlDbType = SqlDbType.Int;

                        var cnn = Utility.cnn;
                        var myTrans = cnn.BeginTransaction();
                        // ExecuteNonQueryWithTrans receives the same connection and transaction,
                        // so Rollback below undoes what the procedure changed.
                        Utility.ExecuteNonQueryWithTrans(Utility.cnn, CommandType.StoredProcedure, "S_Return_OrderOk", myTrans,
                            _ParametersReturn);
                        if (int.Parse(_ParametersReturn[0].Value.ToString()) == 0)
                        {
                            myTrans.Rollback();
                            MessageBox.Show(_ParametersReturn[1].Value.ToString());
                            return;
                        }
                        else
                        {
                            myTrans.Commit();
                            LoadOrderOKNoEtebar();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Opens the list of active promotions.
        /// </summary>
        private void radMenuItem23_Click(object sender, EventArgs e)
        {
            var f = new FrmShowActivePromotion();
            f.ShowDialog();
        }

        /// <summary>
        /// Opens the stock quantity report.
        /// </summary>
        private void radMenuItem24_Click(object sender, EventArgs e)
        {
            var f = new FrmRptStockQty();
            f.ShowDialog();
        }

        private void radMenuItem25_Click(object sender, EventArgs e)
        {
            FrmShowSalesLimited f = new FrmShowSalesLimited();
            f.ShowDialog();
        }

        /// <summary>
        /// Same flow as radMenuItem10_Click, reading dbo.FactfnChapInv_New6.
        /// </summary>
        private void radMenuItem26_Click(object sender, EventArgs e)
        {
            string cc = "0";
            string cc2 = "0";
            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                {
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridFact.RowCount; i++)
                        {
                            if (gridFact.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridFact.GetRow(i).IsChecked)
                                {
                                    cc = cc + "," + gridFact.GetRow(i).Cells["FactNo"].Value.ToString();
                                    if (cc2 != "0")
                                    {
                                        if (cc2 != gridFact.GetRow(i).Cells["InvCode"].Value.ToString())
                                        {
                                            MessageBox.Show("فاکتورهای انتخابی بایستی از یک مرکز توزیع باشند");
                                            return;
                                        }
                                    }
                                    cc2 = gridFact.GetRow(i).Cells["InvCode"].Value.ToString();
                                }
                            }
                        }
                    }
                }
            }

            if (cc != "0")
            {
                var objConnect = new clsConnect();
                for (int i = 0; i < gridFact.RowCount; i++)
                {
                    if (gridFact.GetRow(i).RowType == RowType.Record)
                    {
                        if (gridFact.GetRow(i).IsChecked)
                        {
                            DataTable dt = Utility.DataAdapter(@"SELECT * FROM   dbo.FactfnChapInv_New6 (12, " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                              ", " + gridFact.GetRow(i).Cells["FactDate"].Value.ToString() +
                                                              ", " + gridFact.GetRow(i).Cells["InvCode"].Value.ToString() +
                                                              ",'" + gridFact.GetRow(i).Cells["FactNo"].Value.ToString() + "') FactVuchapinv   ORDER BY FactNo,GoodFlag Asc, GId ,GoodCode");
                            DataTable dt2 = Utility.DataAdapter(@"SELECT TOP 1 CompanyName  FROM Z_Config");
                            string CompanyName = dt2.Rows[0]["CompanyName"].ToString();
                            Invoice Invoice = new Invoice(dt, 1, CompanyName);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Exports invoices as XML. It gathers the FactNo of every record row whose first cell is
        /// set and whose number is not blank, whether checked or not, into a list such as
        /// ",501,502". It asks dbo.GetFactorXML for one XML text, indents it with PrintXML and
        /// writes it to a file chosen in a save dialog. Nothing is saved when the function returns
        /// an empty string.
        /// </summary>
        private void radMenuItem27_Click(object sender, EventArgs e)
        {
            string cc = "";

            if (gridFact.RowCount > 0)
            {
                if (gridFact.CurrentRow != null)
                {
                    if (gridFact.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridFact.RowCount; i++)
                        {
                            if (gridFact.GetRow(i).RowType == RowType.Record)
                            {
                                if ((gridFact.GetRow(i).Cells[0].Value) != null)
                                {
                                    if (gridFact.GetRow(i).Cells["FactNo"].Value.ToString() != "")
                                    {
                                        cc = cc + "," + gridFact.GetRow(i).Cells["FactNo"].Value.ToString();
                                    }
                                }
                            }
                        }
                        if (cc != "")
                        {
                            // The ExecuteScalar result is turned into text with ToString. The list
                            // passed to the function keeps its leading comma.
                            var dataxml =
                            Utility.ExecuteScalar(Utility.cnn, CommandType.Text, "select dbo.GetFactorXML('" + cc + "')").ToString();

                            if (!string.IsNullOrEmpty(dataxml))
                            {
                                dataxml = PrintXML(dataxml);
                                var saveFileDialog1 = new SaveFileDialog
                                {
                                    Filter = "XML files (*.xml)|*.xml",
                                    FilterIndex = 2,
                                    RestoreDirectory = true
                                };
                                if (saveFileDialog1.ShowDialog() == DialogResult.OK)
                                {
                                    // OpenFile creates the chosen file, or overwrites it if it
                                    // already exists.
                                    Stream myStream = saveFileDialog1.OpenFile();
                                    if (myStream != null)
                                    {
                                        // UnicodeEncoding.GetBytes produces UTF-16 little-endian
                                        // bytes without a byte-order mark, so the file contains
                                        // exactly those bytes.
                                        var utf8 = new UnicodeEncoding();
                                        var encodedString = utf8.GetBytes(dataxml);
                                        myStream.Write(encodedString, 0, encodedString.Length);

                                        myStream.Close();
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        private void تغییرفرجهtoolStripMenuItem1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Font picker for gridBasket, following the same pattern as the one for gridOkOrder.
        /// </summary>
        private void نغییرفونتToolStripMenuItem_Click(object sender, EventArgs e)
        {
            var fontd = new FontDialog {Font = gridBasket.Font};
            fontd.ShowDialog();
            gridBasket.Font = fontd.Font;
        }

        /// <summary>
        /// Font picker for gridFact.
        /// </summary>
        private void تغییرفونتToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            var fontd = new FontDialog {Font = gridFact.Font};
            fontd.ShowDialog();
            gridFact.Font = fontd.Font;
        }

        /// <summary>
        /// Font picker for the sales-detail report grid.
        /// </summary>
        private void تغییرفونتToolStripMenuItem2_Click(object sender, EventArgs e)
        {
            var fontd = new FontDialog {Font = gridRptSalesDetails.Font};
            fontd.ShowDialog();
            gridRptSalesDetails.Font = fontd.Font;
        }

        /// <summary>
        /// Prints the customer account statement of the selected confirmed request from san102338.
        /// The path here comes from Pub1.RepPath, while the visitor statement below and the
        /// gridFact links use the startup folder.
        /// </summary>
        private void صورتوضعیتمشتریToolStripMenuItem_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                {
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    {
                        DocReport.WindowShowPrintSetupBtn = true;
                        DocReport.ReportFileName = Pub1.RepPath + @"sisRep\Sale\102365.rpt";
                        clsConnect obj = new clsConnect();
                        DocReport.Connect = obj.RepCon;

                        DocReport.SQLQuery = " select  dbo.ntod(FactDate)  as FactDate, factyear as factyear, groupId as groupId, DetailCode1 as DetailCode1,\r\n" +
                                                  "  detailcod2 as detailcod2, MandehPrice as MandehPrice, dbo.ntod(mainindate) as mainindate,\r\n" +
                                                  "   TypeNo as TypeNo, diffdayfromsodor as diffdayfromsodor, FactNo as FactNo, LeavedDate as LeavedDate, \r\n" +
                                                  "   FactPrice as FactPrice, rowPrice as rowPrice, creditDays as creditDays, Takh as Takh, MainCredit as MainCredit,\r\n" +
                                                  "    RDBaseNo as RDBaseNo, DetailAccDesc2 as DetailAccDesc2, DetailAccDesc as DetailAccDesc, groupName as groupName,\r\n" +
                                                  "\t mainleaved as mainleaved, mainInDateStr as mainInDateStr, FactpriceB as FactpriceB, rowBedBesPrice as rowBedBesPrice,\r\n" +
                                                  "\t  rowSandogPrice as rowSandogPrice, rowVagozarbankPrice as rowVagozarbankPrice, rowVosolPrice as rowVosolPrice,\r\n" +
                                                  "\t   rowMostaradPrice as rowMostaradPrice, rowNaghdiPrice as rowNaghdiPrice, rowTakhPrice as rowTakhPrice, EMail as EMail,\r\n" +
                                                  "\t    dbo.ntod(InDate) as InDate, rowVarizNaghdiPrice as rowVarizNaghdiPrice, Address as Address, Tel as Tel, \r\n" +
                                                  "\t\tSpec15 as Spec15, DirDays as DirDays, Spec11 as Spec11, CityCode as CityCode, EconomicCode as EconomicCode, \r\n" +
                                                  "\t\tAddTotal as AddTotal  from san102338\r\n" +
                                                  "   Where  DetailCode1 = " + gridOkOrder.GetValue("DetailCode1").ToString() +
                                                  " Order By FactDate ";
                        DocReport.Action = 1;
                    }
                }
            }
        }

        private void صورتوضعیتویزیتورToolStripMenuItem_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                {
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    {
                        DocReport.WindowShowPrintSetupBtn = true;
                        DocReport.ReportFileName = Application.StartupPath + "\\Reports\\sisRep\\Sale\\102365.rpt";
                        clsConnect obj = new clsConnect();
                        DocReport.Connect = obj.RepCon;
                        // The centre condition comes after "--" on the same line, so it is
                        // commented out. The ORDER BY sits after the line break and still applies,
                        // so this visitor statement covers all centres.
                        DocReport.SQLQuery = " select  dbo.ntod(FactDate)  as FactDate, factyear as factyear, groupId as groupId, DetailCode1 as DetailCode1,\r\n" +
                                                  "  detailcod2 as detailcod2, MandehPrice as MandehPrice, dbo.ntod(mainindate) as mainindate,\r\n" +
                                                  "   TypeNo as TypeNo, diffdayfromsodor as diffdayfromsodor, FactNo as FactNo, LeavedDate as LeavedDate, \r\n" +
                                                  "   FactPrice as FactPrice, rowPrice as rowPrice, creditDays as creditDays, Takh as Takh, MainCredit as MainCredit,\r\n" +
                                                  "    RDBaseNo as RDBaseNo, DetailAccDesc2 as DetailAccDesc2, DetailAccDesc as DetailAccDesc, groupName as groupName,\r\n" +
                                                  "\t mainleaved as mainleaved, mainInDateStr as mainInDateStr, FactpriceB as FactpriceB, rowBedBesPrice as rowBedBesPrice,\r\n" +
                                                  "\t  rowSandogPrice as rowSandogPrice, rowVagozarbankPrice as rowVagozarbankPrice, rowVosolPrice as rowVosolPrice,\r\n" +
                                                  "\t   rowMostaradPrice as rowMostaradPrice, rowNaghdiPrice as rowNaghdiPrice, rowTakhPrice as rowTakhPrice, EMail as EMail,\r\n" +
                                                  "\t    dbo.ntod(InDate) as InDate, rowVarizNaghdiPrice as rowVarizNaghdiPrice, Address as Address, Tel as Tel, \r\n" +
                                                  "\t\tSpec15 as Spec15, DirDays as DirDays, Spec11 as Spec11, CityCode as CityCode, EconomicCode as EconomicCode, \r\n" +
                                                  "\t\tAddTotal as AddTotal  from san102338\r\n" +
                                                  "   Where  detailcod2 = " + gridOkOrder.GetValue("DetailCode2").ToString() +
                                                  " --and InvCode=" + gridOkOrder.GetValue("InvCode").ToString() +
                                                  "\r\nOrder By FactDate ";

                        DocReport.Action = 1;
                    }
                }
            }
        }

        /// <summary>
        /// Opens the stock check for the selected confirmed request, passing its id, year and
        /// centre.
        /// </summary>
        private void کنترلموجودیدرخواستToolStripMenuItem_Click(object sender, EventArgs e)
        {
            if (gridOkOrder.RowCount > 0)
            {
                if (gridOkOrder.CurrentRow != null)
                {
                    if (gridOkOrder.CurrentRow.RowType == RowType.Record)
                    { 
                        var f = new FrmShowOrderStockQty();
                        f.orderid = (gridOkOrder.GetValue("idGRDB").ToString());
                        f.FinanceYear = gridOkOrder.GetValue("FinancYear").ToString();
                        f.InvCode = gridOkOrder.GetValue("InvCode").ToString();
                        f.ShowDialog();
                    }
                }
            }
        }

        /// <summary>
        /// Recalculates the promotions of the current confirmed request in FrmShowFactPromotion.
        /// The FactDate property receives the row's FinancYear value.
        /// </summary>
        private void محاسبهجوایزباآخرینتغییراتسیستمToolStripMenuItem_Click(object sender, EventArgs e)
        {
            var f = new FrmShowFactPromotion();
            f.InidBase = gridOkOrder.GetValue("idGRDB").ToString();
            f.DSID = gridOkOrder.GetValue("InvCode").ToString();
            f.InvCode = gridOkOrder.GetValue("InvCode").ToString();
            f.DSName = gridOkOrder.GetValue("InvName").ToString();
            f.Customer = gridOkOrder.GetValue("DetailCode1").ToString();
            f.CustomerName = gridOkOrder.GetValue("CustomerName").ToString();
            f.VisitorID = gridOkOrder.GetValue("DetailCode2").ToString();
            f.VisitorName = gridOkOrder.GetValue("VisitorName").ToString();
            f.FactDate = gridOkOrder.GetValue("FinancYear").ToString();
            f.ShowDialog();
        }
        /// <summary>
        /// Runs on the UI thread. Percentages above 100, which occur when index passes count in the
        /// last batch, are not applied to the bar.
        /// </summary>
        private void backgroundWorker1_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            if (e.ProgressPercentage < 101)
            {
                this.progressBar1.Value = e.ProgressPercentage;
            }
        }

        /// <summary>
        /// Reads the processed count from e.Result. If DoWork threw, reading Result raises an
        /// exception, and its message is shown instead. The bar is hidden either way.
        /// </summary>
        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            try
            {
                int result = (int)e.Result;
                MessageBox.Show(@"تعداد " + result +" فاکتور با موفقیت در سامانه ثبت گردید");
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
            progressBar1.Visible = false;
        }

        /// <summary>
        /// Shows the progress bar and starts DoWork on a thread-pool thread. RunWorkerAsync throws
        /// InvalidOperationException if the worker is still busy from an earlier click.
        /// </summary>
        private void radMenuItem29_Click(object sender, EventArgs e)
        {
            progressBar1.Visible = true;
            this.backgroundWorker1.RunWorkerAsync();
        }

        /// <summary>
        /// Disposes the designer-created components along with the form.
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
