/*
 * Reads pending goods-receipt and delivery documents from SQL Server views and turns each document
 * into one ObjectEvent for the StatisticsServiceClient capture service. GetFirstData,
 * GetFirstDataDisCredits and GetFirstDataCount select documents whose ResponseResult is still
 * null. GetRequestHeader and GetRequestDetails then load one document's header and item lines,
 * keyed by TypeNo, FinancYear and idRD, with InvCode added for the lines. The three sender methods
 * build the event from a RequestHeader and its RequestDetail list. They pick the business step,
 * disposition and the source and destination locations, and turn each detail's MD and XD strings
 * into dates. NewSendToWebServiceSingle and NewSendToWebServiceSync call NewPreSubmit with the new
 * event id before sending and report outcomes through NewPostSubmit, while
 * NewCreditRechargeToWebservice only returns the service response.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Data;
using System.Data.SqlClient;
using ZenriRia.Biz.TTACServiceRefrence;
using JMPUB;


namespace ZenriRia.Biz
{
    public partial class TTACBiz
    {
        /// <summary>
        /// The user name and password are copied into the Authentication object that goes with
        /// every capture call made by the senders below.
        /// </summary>
        string _userName = "TTAC_USERNAME";
        string _password = "TTAC_PASSWORD";
        /// <summary>
        /// Read from Pub1.mvarServerName when each TTACBiz instance is created, so a later change
        /// to that value does not reach an existing instance.
        /// </summary>
        string serverIp = Pub1.mvarServerName;


        public TTACBiz()
        {

        }
        /// <summary>
        /// Returns every row of the view for the given financial year whose TypeNo is one of the
        /// three listed codes and whose ResponseResult is null, ordered by idRD. An empty result
        /// gives an empty list.
        /// </summary>
        public List<FactRecord> GetFirstData(int financYear)
        {
            // financYear is an int, so concatenating its ToString output can only put digits and a
            // possible minus sign into the SQL text.
            var dr = Utility.DataAdapter(@"select * From v_idm_supplychain_goodRecDelvH 
                                                WHERE (FinancYear = " + financYear.ToString() + @")
                                                AND (TypeNo = 1803 OR TypeNo = 1806 OR TypeNo = 1616) and (ResponseResult is null) order by idRD");

            // DataTableToList maps the DataTable columns onto the FactRecord properties, so a view
            // column name has to match a property name for that value to be filled.
            List<FactRecord> myResult = DataTableHelper.DataTableToList<FactRecord>(dr);

            return myResult; 
        }
        /// <summary>
        /// Uses the same filter and order as GetFirstData but caps the result at the first 50 rows
        /// by idRD, which lets a caller work through the pending documents in batches.
        /// </summary>
        public List<FactRecord> GetFirstDataDisCredits(int financYear)
        {
            var dr = Utility.DataAdapter(@"select top 50 * From v_idm_supplychain_goodRecDelvH 
                                                WHERE (FinancYear = " + financYear.ToString() + @")
                                                AND (TypeNo = 1803 OR TypeNo = 1806 OR TypeNo = 1616) and (ResponseResult is null) order by idRD");

            List<FactRecord> myResult = DataTableHelper.DataTableToList<FactRecord>(dr);

            return myResult;
        }
        /// <summary>
        /// Counts the same rows that GetFirstData returns, with the same year, TypeNo and null
        /// ResponseResult filter, but without ordering them.
        /// </summary>
        public int GetFirstDataCount(int financYear)
        {
            // SQL Server returns count(1) as an int, so the unboxing cast matches. A count over
            // bigint would need a long cast instead, or the cast throws InvalidCastException.
            var dr = (int)Utility.ExecuteScalar(Pub1.MyCn, System.Data.CommandType.Text ,@"select count(1) From v_idm_supplychain_goodRecDelvH 
                                                WHERE (FinancYear = " + financYear.ToString() + @")
                                                AND (TypeNo = 1803 OR TypeNo = 1806 OR TypeNo = 1616) and (ResponseResult is null)");

            return dr;
        }
        /// <summary>
        /// Builds the header of one document. Rows are grouped by the document columns, so several
        /// item lines of the same document collapse into one RequestHeader per TypeNo, year, RDNo,
        /// date, InvCode, DetailCode and idRD. Only lines whose good has a non-empty
        /// GoodCompInfo.OtherT7 count, so a document without such goods gives an empty list.
        /// </summary>
        public List<RequestHeader> GetRequestHeader(int typeNo, int financYear, long idRd)
        {
            // InvGLN comes from Inventory.Cardnobranch and DetailGLN from
            // CompanyPersonIdent.Spec37. Each uses top 1 without an order, so when several rows
            // match, which one is used is not fixed. DetailCode is returned twice so that it fills
            // both DetailCode1 and DetailCode2.
            var dr = Utility.DataAdapter(@"SELECT I.[TypeNo]
      ,I.[FinancYear]
      ,I.[RDNo] AS FactNo
	  ,dbo.StoM(I.[StrDate]) as FactDate
      ,I.[InvCode]
      ,I.[DetailCode] AS DetailCode1
      ,I.[DetailCode] AS DetailCode2
	  ,I.idRD
      ,(select top 1 Cardnobranch from Inventory where InvCode=I.[InvCode]) as InvGLN
      ,(select top 1 Spec37 from CompanyPersonIdent where CompanyCode=I.[DetailCode]) AS DetailGLN
  FROM [dbo].[Inv_grCompleteRecDlv3] as I inner join [dbo].[GoodCompInfo] as G on I.GoodCode = G.GoodCode
  where (I.TypeNo = " + typeNo.ToString() + @") AND I.[FinancYear]='" + financYear.ToString() + @"' and G.OtherT7 is not null and G.OtherT7!='' and I.idRD=" + idRd.ToString() + @"
  GROUP BY I.[TypeNo],I.[FinancYear],I.[RDNo],I.[StrDate],I.[InvCode],I.[DetailCode],I.idRD
 ORDER by FactDate asc");

            // The column aliases FactNo, FactDate, DetailCode1, DetailCode2, InvGLN and DetailGLN
            // exist so that DataTableToList can match the RequestHeader property names.
            List<RequestHeader> myResult = DataTableHelper.DataTableToList<RequestHeader>(dr);

            return myResult; 
        }
        

        /// <summary>
        /// Loads the item lines of one document for one InvCode. The inner joins drop any line
        /// whose good has no Good, GoodCompInfo or matching G_GoodBatch row (same good, batchNo and
        /// batch year), and lines whose OtherT7 is null or empty are also left out.
        /// </summary>
        public List<RequestDetail> GetRequestDetails(int typeNo, int financYear, long idRd, int invCode)
        {
            // MD is built from the batch insertDate with CONVERT style 111 (yyyy/mm/dd), and its
            // slashes are then replaced. For example, 2020/05/10 becomes 2020-05-10. XD takes
            // UK_strExpireDate with the same slash replacement.
            var dr = Utility.DataAdapter(@"select f.GoodCode,f.Amount as quantity,g.CountUnit,gc.OtherT7 as IRC,gc.OtherT6 as GTLN,
		  gb.idBatch as lotNumber,REPLACE(gb.UK_strExpireDate, '/', '-') as XD,REPLACE(CONVERT(VARCHAR(10), gb.insertDate, 111), '/', '-') as MD , dbo.udf_GetNumeric(g.CountUnit) as uom
		  from dbo.Inv_grCompleteRecDlv3 as f inner join dbo.Good as g on 
		  f.GoodCode=g.GoodCode 
		  inner join dbo.GoodCompInfo as gc on 
		  f.GoodCode=gc.GoodCode
		  inner join dbo.G_GoodBatch as gb on gb.GoodCode=f.GoodCode and gb.batchNo=f.BatchNo and gb.FinancYear=f.BatchYear
		  where f.idRD=" + idRd.ToString() + " AND f.FinancYear=" + financYear.ToString() + @" AND f.TypeNo = " + typeNo.ToString() + @" and f.invCode=" + invCode.ToString() + @" and gc.OtherT7 is not null and gc.OtherT7!=''
");

            List<RequestDetail> myResult = DataTableHelper.DataTableToList<RequestDetail>(dr);

            return myResult; 
        }

        /// <summary>
        /// Despite the async signature this method contains no await, so it runs to the end on the
        /// calling thread. It returns the same fixed text whether the capture succeeds or fails.
        /// </summary>
        public async Task<string> NewSendToWebServiceSingle(RequestHeader header, List<RequestDetail> details)
        {
            Authentication _protocolParamenter = new Authentication() 
            { 
                UserName = _userName, 
                Password = _password,
            };

            #region "INTIALIZE"

            // A fresh Guid per call is both the EventID sent to the service and the id passed to
            // NewPreSubmit, which links the pre-submit record to the event.
            Guid xEventId = Guid.NewGuid();
            string xEventTime = header.FactDate;
            // These defaults describe a shipment from the document's inventory (InvGLN) to the
            // counterparty (DetailGLN) with no business location. Any TypeNo not matched below
            // keeps them.
            string xAction = "OBSERVE";
            string xBizStep = "shipping";
            string xDisposition = "in_transit";
            string xBizLocation = "";
            string xReadPoint = header.InvGLN;
            string xSource = header.InvGLN;
            string xDestination = header.DetailGLN;


            // For these three TypeNo values the event becomes a receipt into the inventory. For
            // example, TypeNo 1207 gives receiving, in_progress, source DetailGLN and destination
            // InvGLN, while 1111 uses the fixed source literal instead of DetailGLN.
            if (header.TypeNo == 1111 || header.TypeNo == 1207 || header.TypeNo == 1107)
            {
                xBizStep = "receiving";
                xDisposition = "in_progress";
                xBizLocation = header.InvGLN;
                xReadPoint = header.InvGLN;
                xSource = header.TypeNo == 1111 ? "6260153900006" : header.DetailGLN;
                xDestination = header.InvGLN;
            }

            // TypeNo 1704 keeps shipping and in_transit but replaces the read point and source
            // with a fixed literal and sends to InvGLN. This check comes after the receipt block,
            // but the two TypeNo sets do not overlap, so at most one of them applies.
            if (header.TypeNo == 1704)
            {
                xBizLocation = "";
                xReadPoint = "0000017600231";
                xSource = "0000017600231";
                xDestination = header.InvGLN;
            }
            #endregion "INTIALIZE"
            // NewPreSubmit runs on a new TTACBiz instance and sits outside the try, so an
            // exception from it leaves the method before anything is built or sent.
            new TTACBiz().NewPreSubmit(header.FinancYear, header.TypeNo, header.idRD, xEventId.ToString());
            ObjectEvent[] eventsList = new ObjectEvent[1];
            try
            {
                #region "SEND DATA"
                    // Convert.ToDateTime throws FormatException for a FactDate it cannot read, and
                    // the catch below then reports it. A null FactDate gives DateTime.MinValue
                    // instead of an exception.
                    DateTime _eventTime = Convert.ToDateTime(xEventTime);
                    ReadPoint _readPoint = new ReadPoint(){ Id = xReadPoint };
                    BusinessLocation _bizLocation = new BusinessLocation(){ Id = xBizLocation };
                    string _action = xAction;
                    Source[] _sourceList = new Source[1];
                    _sourceList[0] = new Source()
                    {
                        Id = xSource,
                        Type = "location",
                    };
                    Destination[] _destinationList = new Destination[1];
                    _destinationList[0] = new Destination()
                    {
                        Id = xDestination,
                        Type = "location",
                    };

                        #region "QUANTITY LIST"
                        // The quantity array has one slot per detail, and cor walks it in list
                        // order. An empty details list sends an event with an empty quantity list.
                        QuantityElement[] _quantityList = new QuantityElement[details.Count];
                        int cor = 0;
                        foreach(var detail in details)
                        {
                            _quantityList[cor] = new QuantityElement();

                            // Defaults when MD does not parse: one year before today. A
                            // placeholder MD containing four underscores is set to a fixed date
                            // instead.
                            DateTime myMd = DateTime.Now.Date.AddYears(-1);
                            // detail.MD must not be null, because Contains on a null string throws
                            // NullReferenceException, which lands in the catch.
                            if (detail.MD.Contains("____"))
                                myMd = DateTime.Parse("2014-11-20");

                            DateTime myXD = DateTime.Now.Date.AddYears(1);
                            // Only a parsed MD replaces myMd; when MD cannot be parsed the
                            // default above is kept.
                            DateTime parsedMd;
                            if (DateTime.TryParse(detail.MD, out parsedMd))
                                myMd = parsedMd;
                            // When XD is a placeholder, expiry is two years after the chosen MD.
                            // For example, MD "2020-05-10" with XD "____" gives XD 2022-05-10. An
                            // XD that neither is a placeholder nor parses stays at today plus one
                            // year.
                            if (detail.XD.Contains("____"))
                                myXD = myMd.AddYears(2);
                            else if (DateTime.TryParse(detail.XD, out DateTime parsedXd))
                                myXD = parsedXd;

                            Ilmd _Ilmd = new Ilmd()
                            {
                                LotNumber = detail.lotNumber.ToString(),
                                MD = myMd,
                                XD = myXD,
                            };

                            _quantityList[cor].EpcClass = detail.GTLN; //okay
                            _quantityList[cor].IRC = detail.IRC;//okay
                            _quantityList[cor].Quantity = detail.quantity.ToString();//okay
                            // A uom of 0 is sent as "1" and any other value as its digits, so uom
                            // 3 becomes "3".
                            _quantityList[cor].UOM = (detail.uom == 0) ? "1" : detail.uom.ToString();//okay
                            _quantityList[cor].ILMD = _Ilmd;//okay

                            cor++;
                        }


                        #endregion "QUANTITY LIST" //OKAY
                        ObjectEventExtension _extention = new ObjectEventExtension()
                        {
                            DestinationList = _destinationList,
                            QuantityList = _quantityList,
                            SourceList = _sourceList,
                        };//OKAY
                        
                        eventsList[0] = new ObjectEvent();
                        eventsList[0].EventID = xEventId;
                        eventsList[0].EventTime = _eventTime;//okay
                        eventsList[0].Action = _action;//okay
                        eventsList[0].BizLocation = _bizLocation;//okay
                        eventsList[0].BizStep = xBizStep;//okay
                        eventsList[0].Disposition = xDisposition;//Okay
                        eventsList[0].Extension = _extention;//okay
                        eventsList[0].ReadPoint = _readPoint;//okay
                        // The client is created from the named endpoint configuration
                        // "StatisticsService_Soap1.2_Endpoint", which must exist in the
                        // application's service configuration or construction throws inside the
                        // try.
                        StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
                        ObjectEvent[] sendList = new ObjectEvent[] { eventsList[0] };

                        // Capture is given a CallbackService URL and no response is read here. On
                        // success this method makes no NewPostSubmit call, so only a failure is
                        // reported through NewPostSubmit.
                        client.Capture(sendList, _protocolParamenter, new CallbackService() { Url = "http://203.0.113.39:26087/DataReciever.aspx" });
                        client.Close();
                        #endregion "SEND DATA"
            }
            catch (Exception ex)
            {
                // Any exception from date parsing, building the event or the service call is
                // reported with status 255 and the message joined with the inner exception by
                // "::".
                new TTACBiz().NewPostSubmit(header.FinancYear, header.TypeNo, header.idRD, string.Format("{0}::{1}", ex.Message, ex.InnerException), 255);
            }
            return "logs are saved into db";
        }
        /// <summary>
        /// Sends a receipt event with fixed values, whatever the TypeNo: receiving and in_progress,
        /// with InvGLN as read point, business location and destination and a fixed literal as
        /// source. It calls neither NewPreSubmit nor NewPostSubmit, so any recording is left to the
        /// caller.
        /// </summary>
        public CaptureResponse NewCreditRechargeToWebservice(RequestHeader header, List<RequestDetail> details)
        {
            

            #region "INTIALIZE"
            Authentication _protocolParamenter = new Authentication()
            {
                UserName = _userName,
                Password = _password,
            };
            Guid xEventId = Guid.NewGuid();
            string xEventTime = header.FactDate;
            string xAction = "OBSERVE";
            string xBizStep = "receiving";
            string xDisposition = "in_progress";
            string xBizLocation = header.InvGLN;
            string xReadPoint = header.InvGLN;
            string xSource = "6260153900006";
            string xDestination = header.InvGLN;
            #endregion "INTIALIZE"
            ObjectEvent[] eventsList = new ObjectEvent[1];
            try
            {
                #region "SEND DATA"
                // As in the other senders, an unreadable FactDate throws here and becomes the 255
                // response in the catch.
                DateTime _eventTime = Convert.ToDateTime(xEventTime);
                ReadPoint _readPoint = new ReadPoint() { Id = xReadPoint };
                BusinessLocation _bizLocation = new BusinessLocation() { Id = xBizLocation };
                string _action = xAction;
                Source[] _sourceList = new Source[1];
                _sourceList[0] = new Source()
                {
                    Id = xSource,
                    Type = "location",
                };
                Destination[] _destinationList = new Destination[1];
                _destinationList[0] = new Destination()
                {
                    Id = xDestination,
                    Type = "location",
                };
                        #region "QUANTITY LIST"
                        // The quantity list is built exactly as in NewSendToWebServiceSingle: MD
                        // and XD defaults, the placeholder handling and the uom of 0 becoming "1".
                        QuantityElement[] _quantityList = new QuantityElement[details.Count];
                        int cor = 0;
                        foreach (var detail in details)
                        {
                            _quantityList[cor] = new QuantityElement();

                            DateTime myMd = DateTime.Now.Date.AddYears(-1);
                            if (detail.MD.Contains("____"))
                                myMd = DateTime.Parse("2014-11-20");

                            DateTime myXD = DateTime.Now.Date.AddYears(1);
                            // As in the other senders, only a parsed MD replaces the default
                            // myMd.
                            DateTime parsedMd;
                            if (DateTime.TryParse(detail.MD, out parsedMd))
                                myMd = parsedMd;
                            if (detail.XD.Contains("____"))
                                myXD = myMd.AddYears(2);
                            else if (DateTime.TryParse(detail.XD, out DateTime parsedXd))
                                myXD = parsedXd;

                            Ilmd _Ilmd = new Ilmd()
                            {
                                LotNumber = detail.lotNumber.ToString(),
                                MD = myMd,
                                XD = myXD,
                            };

                            _quantityList[cor].EpcClass = detail.GTLN; //okay
                            _quantityList[cor].IRC = detail.IRC;//okay
                            _quantityList[cor].Quantity = detail.quantity.ToString();//okay
                            _quantityList[cor].UOM = (detail.uom == 0) ? "1" : detail.uom.ToString();//okay
                            _quantityList[cor].ILMD = _Ilmd;//okay

                            cor++;
                        }


                        #endregion "QUANTITY LIST" //OKAY
                        ObjectEventExtension _extention = new ObjectEventExtension()
                        {
                            DestinationList = _destinationList,
                            QuantityList = _quantityList,
                            SourceList = _sourceList,
                        };//OKAY

                        eventsList[0] = new ObjectEvent();
                        eventsList[0].EventID = xEventId;
                        eventsList[0].EventTime = _eventTime;//okay
                        eventsList[0].Action = _action;//okay
                        eventsList[0].BizLocation = _bizLocation;//okay
                        eventsList[0].BizStep = xBizStep;//okay
                        eventsList[0].Disposition = xDisposition;//Okay
                        eventsList[0].Extension = _extention;//okay
                        eventsList[0].ReadPoint = _readPoint;//okay
                        StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
                        ObjectEvent[] sendList = new ObjectEvent[] { eventsList[0] };
                        // CaptureWithResponse returns the service's status and message directly,
                        // and that object is returned unchanged to the caller.
                        var response = client.CaptureWithResponse(sendList, _protocolParamenter);
                        // If the call throws, Close is skipped and the client object is simply
                        // left for garbage collection.
                        client.Close();
                        return response;
                #endregion "SEND DATA"
            }
            catch (Exception ex)
            {
                // Any failure, including a bad FactDate or a service fault, comes back as a
                // CaptureResponse with StatusCode 255 and the exception text as Message.
                return new CaptureResponse()
                {
                    StatusCode = 255,
                    Message = string.Format("{0}::{1}", ex.Message, ex.InnerException),
                };
            }
            
        }

        /// <summary>
        /// Works like NewSendToWebServiceSingle in choosing locations by TypeNo, but it waits for
        /// CaptureWithResponse and passes the service's message and status code to NewPostSubmit,
        /// then returns the response.
        /// </summary>
        public CaptureResponse NewSendToWebServiceSync(RequestHeader header, List<RequestDetail> details)
        {
            Authentication _protocolParamenter = new Authentication()
            {
                UserName = _userName,
                Password = _password,
            };

            #region "INTIALIZE"

            Guid xEventId = Guid.NewGuid();
            string xEventTime = header.FactDate;
            string xAction = "OBSERVE";
            string xBizStep = "shipping";
            string xDisposition = "in_transit";
            string xBizLocation = "";
            string xReadPoint = header.InvGLN;
            string xSource = header.InvGLN;
            string xDestination = header.DetailGLN;


            // The TypeNo rules match NewSendToWebServiceSingle, so a change to one sender's
            // location mapping should be made in both.
            if (header.TypeNo == 1111 || header.TypeNo == 1207 || header.TypeNo == 1107)
            {
                xBizStep = "receiving";
                xDisposition = "in_progress";
                xBizLocation = header.InvGLN;
                xReadPoint = header.InvGLN;
                xSource = header.TypeNo == 1111 ? "6260153900006" : header.DetailGLN;
                xDestination = header.InvGLN;
            }

            if (header.TypeNo == 1704)
            {
                xBizLocation = "";
                xReadPoint = "0000017600231";
                xSource = "0000017600231";
                xDestination = header.InvGLN;
            }
            #endregion "INTIALIZE"
            // As in the single sender, NewPreSubmit sits before the try, and an exception from it
            // is not turned into a 255 response.
            new TTACBiz().NewPreSubmit(header.FinancYear, header.TypeNo, header.idRD, xEventId.ToString());
            ObjectEvent[] eventsList = new ObjectEvent[1];
            try
            {
                #region "SEND DATA"
                DateTime _eventTime = Convert.ToDateTime(xEventTime);
                ReadPoint _readPoint = new ReadPoint() { Id = xReadPoint };
                BusinessLocation _bizLocation = new BusinessLocation() { Id = xBizLocation };
                string _action = xAction;
                Source[] _sourceList = new Source[1];
                _sourceList[0] = new Source()
                {
                    Id = xSource,
                    Type = "location",
                };
                Destination[] _destinationList = new Destination[1];
                _destinationList[0] = new Destination()
                {
                    Id = xDestination,
                    Type = "location",
                };

                #region "QUANTITY LIST"
                QuantityElement[] _quantityList = new QuantityElement[details.Count];
                    int cor = 0;
                    foreach (var detail in details)
                    {
                        _quantityList[cor] = new QuantityElement();

                        // Same MD and XD rules as the other senders. For example, an MD of "____"
                        // with an XD of "____" gives MD 2014-11-20 and XD 2016-11-20.
                        DateTime myMd = DateTime.Now.Date.AddYears(-1);
                        if (detail.MD.Contains("____"))
                            myMd = DateTime.Parse("2014-11-20");

                        DateTime myXD = DateTime.Now.Date.AddYears(1);
                        // Only a parsed MD replaces myMd, so the placeholder branch above keeps
                        // its effect.
                        DateTime parsedMd;
                        if (DateTime.TryParse(detail.MD, out parsedMd))
                            myMd = parsedMd;
                        if (detail.XD.Contains("____"))
                            myXD = myMd.AddYears(2);
                        else if (DateTime.TryParse(detail.XD, out DateTime parsedXd))
                            myXD = parsedXd;

                        Ilmd _Ilmd = new Ilmd()
                        {
                            LotNumber = detail.lotNumber.ToString(),
                            MD = myMd,
                            XD = myXD,
                        };

                        _quantityList[cor].EpcClass = detail.GTLN; //okay
                        _quantityList[cor].IRC = detail.IRC;//okay
                        _quantityList[cor].Quantity = detail.quantity.ToString();//okay
                        _quantityList[cor].UOM = (detail.uom == 0) ? "1" : detail.uom.ToString();//okay
                        _quantityList[cor].ILMD = _Ilmd;//okay

                        cor++;
                    }


                    #endregion "QUANTITY LIST" //OKAY
                    ObjectEventExtension _extention = new ObjectEventExtension()
                    {
                        DestinationList = _destinationList,
                        QuantityList = _quantityList,
                        SourceList = _sourceList,
                    };//OKAY

                    eventsList[0] = new ObjectEvent();
                    eventsList[0].EventID = xEventId;
                    eventsList[0].EventTime = _eventTime;//okay
                    eventsList[0].Action = _action;//okay
                    eventsList[0].BizLocation = _bizLocation;//okay
                    eventsList[0].BizStep = xBizStep;//okay
                    eventsList[0].Disposition = xDisposition;//Okay
                    eventsList[0].Extension = _extention;//okay
                    eventsList[0].ReadPoint = _readPoint;//okay
                    StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
                    ObjectEvent[] sendList = new ObjectEvent[] { eventsList[0] };

                    var response = client.CaptureWithResponse(sendList, _protocolParamenter);
                    string responseMessage = response.Message;
                    int ResponseId = response.StatusCode;
                    client.Close();
                    // The stored result is whatever status the service returned, not only success.
                    // If NewPostSubmit itself throws here, the catch calls NewPostSubmit a second
                    // time with 255.
                    new TTACBiz().NewPostSubmit(header.FinancYear, header.TypeNo, header.idRD, responseMessage, ResponseId);
                #endregion "SEND DATA"
                return response;
            }
            catch (Exception ex)
            {
                // An exception is stored as 255, and the caller gets a response with the same code
                // and text rather than the exception.
                new TTACBiz().NewPostSubmit(header.FinancYear, header.TypeNo, header.idRD, string.Format("{0}::{1}", ex.Message, ex.InnerException), 255);
                // The returned response repeats the 255 and the same formatted text that was
                // passed to NewPostSubmit.
                return new CaptureResponse() { StatusCode = 255, Message = string.Format("{0}::{1}", ex.Message, ex.InnerException) };
            }
            
        }

        public class GetGoodRecDlvHItemDto
        {
            public long idRd { get; set; }
            public Byte RDType { get; set; }
            public string FinancYear { get; set; }
            public Byte InvCode { get; set; }
            public int RDNo { get; set; }
            public int TypeNo { get; set; }
            public int RDDate { get; set; }
            public string StrDate { get; set; }
        }
        public class GetCompanyPersonIdentsDto
        {
            public int CompanyCode { get; set; }
            public string Spec15 { get; set; }
            public string Spec37 { get; set; }
        }

        /// <summary>
        /// One row of the v_idm_supplychain_goodRecDelvH view as read by GetFirstData and
        /// GetFirstDataDisCredits. A null ResponseResult is what marks a row as still to be sent.
        /// </summary>
        public class FactRecord
        {
            public long idRD { get; set; }
            public int FinancYear { get; set; }
            public int TypeNo { get; set; }
            public int RDNo { get; set; }
            public DateTime? DateTimeCreated { get; set; }
            public DateTime? DateTimeModified { get; set; }
            public string ResponseMessage { get; set; }
            public string ResponseResult { get; set; }
            public int InvCode { get; set; }
            public string InvName { get; set; }
        }

        /// <summary>
        /// Filled by GetRequestHeader, whose column aliases match these property names. FactDate is
        /// kept as text and parsed by the senders into EventTime, and InvGLN and DetailGLN supply
        /// the location ids.
        /// </summary>
        public class RequestHeader
        {
            public int TypeNo { get; set; }
            public int FinancYear { get; set; }
            public int FactNo { get; set; }
            public string FactDate { get; set; }
            public int InvCode { get; set; }
            public int DetailCode1 { get; set; }
            public int DetailCode2 { get; set; }
            public long idRD { get; set; }
            public string InvGLN { get; set; }
            public string DetailGLN { get; set; }
        }

        /// <summary>
        /// Filled by GetRequestDetails. The lower-case names quantity, lotNumber and uom match that
        /// query's column aliases, and XD and MD stay strings so the senders can detect
        /// placeholders before parsing them.
        /// </summary>
        public class RequestDetail
        {
            public int GoodCode { get; set; }
            public int quantity { get; set; }
            public int CountUnit { get; set; }
            public string IRC { get; set; }
            public string GTLN { get; set; }
            public int lotNumber { get; set; }
            public string XD { get; set; }
            public string MD { get; set; }
            public int uom { get; set; }
        }
    }
}
