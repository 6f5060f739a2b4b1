/*
 * Records and sends supply-chain events to a SOAP statistics service, and pages searches for
 * products, branches and pharmacies through the same service. SendToWebServiceSingle checks
 * CheckOk, parses ObjectEvent elements from the XML, writes a log row with PreSubmit, sends each
 * event and stores the service status with PostSubmit. SendToWebServiceSingleFactor runs the same
 * path against the factor log, keyed by TypeNo, FinancYear and FactNo. The ResponseResult column
 * is the state these methods share: a stored 0 blocks a resend, 255 marks an exception while
 * sending, and 254 is written by NewEmptyHeaderSubmit. Every service call authenticates with the
 * class's _userName and _password fields.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Data;
using System.Data.SqlClient;
using System.Xml.Linq;
using ZenriRia.Biz.TTACServiceRefrence;
using JMPUB;

namespace ZenriRia.Biz
{
    public partial class TTACBiz
    {
        /// <summary>
        /// Opens a new connection for each call and closes it on return. Returns ExecuteNonQuery's
        /// affected-row count, or -1 for statements that report none.
        /// </summary>
        private int ExecuteWithParameters(string commandText, params SqlParameter[] parameters)
        {
            // MARS is appended to the shared connection string for this connection only.
            using (SqlConnection connection = new SqlConnection(Pub1.MyCn.ConnectionString + ";MultipleActiveResultSets=true"))
            using (SqlCommand command = new SqlCommand(commandText, connection))
            {
                // A SqlParameter can belong to only one parameter collection, so each caller
                // creates fresh parameters for every call.
                command.Parameters.AddRange(parameters);
                connection.Open();
                return command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Fill opens and closes the connection itself, so no explicit Open is needed.
        /// </summary>
        private DataTable QueryWithParameters(string commandText, params SqlParameter[] parameters)
        {
            // If the query returns no rows, the table has columns but zero rows, which the Check
            // methods read as permission to send.
            DataTable table = new DataTable();
            using (SqlConnection connection = new SqlConnection(Pub1.MyCn.ConnectionString))
            using (SqlCommand command = new SqlCommand(commandText, connection))
            using (SqlDataAdapter adapter = new SqlDataAdapter(command))
            {
                command.Parameters.AddRange(parameters);
                adapter.Fill(table);
            }
            return table;
        }

        /// <summary>
        /// Keeps exactly one log row per idRD: an existing row is deleted and a new one is inserted
        /// with a null ResponseResult and the given EventId. Returns the affected-row count as
        /// text, or an empty string on any error.
        /// </summary>
        public string NewPreSubmit(int financYear, int typeNo,long idRD,string eventId)
        {
            string msg;
            try
            {
                // Assigning Count(*) to a bit turns any count above zero into 1, so @Exists is 0
                // or 1. The delete-then-insert also clears an earlier ResponseResult, so the
                // document counts as pending again.
                string largeStr = string.Format(@"Declare @Exists bit
SELECT TOP 1 @Exists = Count(*) FROM  [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs] Where idRD = {0}
If (@Exists = 0)
BEGIN
INSERT INTO [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
([idRD],[DateTimeCreated],[ResponseMessage],[FinancYear],[TypeNo],[EventId]) VALUES ({1},'{2}','{3}',{4},{5},@EventId)
END
ELSE
BEGIN
delete FROM  [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs] Where idRD = {6}
INSERT INTO [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
([idRD],[DateTimeCreated],[ResponseMessage],[FinancYear],[TypeNo],[EventId]) VALUES ({7},'{8}','{9}',{10},{11},@EventId)
END", idRD,idRD,DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"),string.Empty, financYear,typeNo, idRD,idRD, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), string.Empty, financYear, typeNo);
                // Only EventId is passed as a parameter. The other values are numbers or a
                // fixed-format timestamp placed in the text.
                int result = ExecuteWithParameters(largeStr.Replace(Environment.NewLine," "), new SqlParameter("@EventId", (object)eventId ?? string.Empty));
                // The count covers the whole batch. A fresh insert gives 1, and replacing one
                // existing row gives 2 (delete plus insert).
                msg = result.ToString();
            }
            catch (Exception)
            {
                // Any failure, including a failed connection, gives an empty string, which callers
                // can tell apart from a numeric count.
                msg = string.Empty;
            }
            return msg;
        }
        /// <summary>
        /// Same one-row-per-idRD rule as NewPreSubmit, but it stores ResponseResult 254 and an
        /// empty EventId. The non-null result keeps the document out of GetFirstData.
        /// </summary>
        public string NewEmptyHeaderSubmit(int financYear, int typeNo, long idRD)
        {
            string msg;
            try
            {
                // Same placeholder layout as NewPreSubmit, but the EventId is the literal '' and
                // ResponseResult is the literal 254, so no parameters are needed.
                string largeStr = string.Format(@"Declare @Exists bit
SELECT TOP 1 @Exists = Count(*) FROM  [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs] Where idRD = {0}
If (@Exists = 0)
BEGIN
INSERT INTO [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
([idRD],[DateTimeCreated],[ResponseMessage],[FinancYear],[TypeNo],[EventId],[ResponseResult]) VALUES ({1},'{2}','{3}',{4},{5},'',254)
END
ELSE
BEGIN
delete FROM  [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs] Where idRD = {6}
INSERT INTO [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
([idRD],[DateTimeCreated],[ResponseMessage],[FinancYear],[TypeNo],[EventId],[ResponseResult]) VALUES ({7},'{8}','{9}',{10},{11},'',254)
END", idRD, idRD, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), string.Empty, financYear, typeNo, idRD, idRD, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), string.Empty, financYear, typeNo);
                int result = Utility.ExecuteNonQuery(Pub1.MyCn.ConnectionString + ";MultipleActiveResultSets=true", CommandType.Text, largeStr.Replace(Environment.NewLine, " "));
                msg = result.ToString();
            }
            catch
            {
                msg = string.Empty;
            }
            return msg;
        }
        /// <summary>
        /// Inserts a log row only when none exists for idRD. An existing row, with its earlier
        /// result, is kept.
        /// </summary>
        public string PreSubmit(Int64 idRD)
        {
            // Only idRD, the timestamp and an empty message are written. FinancYear, TypeNo,
            // EventId and ResponseResult are left out, and a NULL ResponseResult then counts as
            // sendable in CheckOk.
            DataTable dt = Utility.DataAdapter(string.Format(@" Declare @Exists bit

                        SELECT TOP 1 @Exists = Count(*) FROM  [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
                        Where idRD = {0}

                        If (@Exists = 0)
                        BEGIN
                        INSERT INTO [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
                        ([idRD]
                        ,[DateTimeCreated]                        
                        ,[ResponseMessage]                        
                        )
                        VALUES
                        ({1}
                        ,'{2}'
                        ,'{3}'                        
                        )
                        END
                                                   
                ", idRD, idRD, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), string.Empty));
            // Always returns an empty string, whether or not a row was inserted.
            return string.Empty;
        }

        /// <summary>
        /// Updates every log row with this idRD. If no row exists, nothing is written.
        /// </summary>
        public string PostSubmit(Int64 idRD, string responseMessage, int responseResult)
        {
            // Each call overwrites the message and result, so only the last call's values remain.
            ExecuteWithParameters(@"Update [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
           SET           
                [ResponseMessage]= @ResponseMessage
                ,[ResponseResult]= @ResponseResult           
           Where 
           idRD = @idRD ",
                new SqlParameter("@ResponseMessage", (object)responseMessage ?? string.Empty),
                new SqlParameter("@ResponseResult", responseResult),
                new SqlParameter("@idRD", idRD));
            return string.Empty;
        }
        /// <summary>
        /// Same update as PostSubmit. Any database error is swallowed, so callers never see whether
        /// the result was stored.
        /// </summary>
        public string NewPostSubmit(int financYear, int typeNo,Int64 idRD, string responseMessage, int responseResult)
        {
            try
            {
                string largeStr = @"Update [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
           SET           
                [ResponseMessage]= @ResponseMessage
                ,[ResponseResult]= @ResponseResult           
           Where 
           idRD = @idRD";
                // The message and result are parameters, so text from the service can contain
                // quotes.
                ExecuteWithParameters(largeStr.Replace(Environment.NewLine, " "),
                    new SqlParameter("@ResponseMessage", (object)responseMessage ?? string.Empty),
                    new SqlParameter("@ResponseResult", responseResult),
                    new SqlParameter("@idRD", idRD));
            }
            catch (Exception)
            {
            }
            return string.Empty;
        }

        /// <summary>
        /// Factor-level twin of PreSubmit, keyed by TypeNo, FinancYear and FactNo. It inserts only
        /// when no row exists.
        /// </summary>
        public string PreSubmitFactor(int typeNo,string financeYear,int factNo)
        {
            // With a null financeYear, FinancYear = NULL is never true under default ANSI_NULLS.
            // Each call then inserts another row, and PostSubmitFactor and CheckOkFactor find none
            // of them.
            ExecuteWithParameters(@" Declare @Exists bit

                        SELECT TOP 1 @Exists = Count(*) FROM  [dbo].[Idm_SupplyChain_TTAC_Factor_Logs]
                        Where TypeNo = @TypeNo AND FinancYear = @FinancYear AND FactNo=@FactNo

                        If (@Exists = 0)
                        BEGIN
                        INSERT INTO [dbo].[Idm_SupplyChain_TTAC_Factor_Logs]
                        ([TypeNo]
                        ,[FinancYear]
                        ,[FactNo]
                        ,[DateTimeCreated]                        
                        ,[ResponseMessage]                        
                        )
                        VALUES
                        (@TypeNo
                        ,@FinancYear
                        ,@FactNo
                        ,@DateTimeCreated
                        ,@ResponseMessage                        
                        )
                        END
                                                   
                ",
                new SqlParameter("@TypeNo", typeNo),
                new SqlParameter("@FinancYear", (object)financeYear ?? DBNull.Value),
                new SqlParameter("@FactNo", factNo),
                new SqlParameter("@DateTimeCreated", DateTime.Now),
                new SqlParameter("@ResponseMessage", string.Empty));
            return string.Empty;
        }
        /// <summary>
        /// Updates the factor log row. A missing row means the result is not stored.
        /// </summary>
        public string PostSubmitFactor(int typeNo, string financeYear, int factNo, string responseMessage, int responseResult)
        {
            // The key must match the one PreSubmitFactor used, so both methods must get the same
            // financeYear text.
            ExecuteWithParameters(@"Update [dbo].[Idm_SupplyChain_TTAC_Factor_Logs]
           SET           
                [ResponseMessage]= @ResponseMessage
                ,[ResponseResult]= @ResponseResult           
           Where 
           TypeNo = @TypeNo AND FinancYear = @FinancYear AND FactNo=@FactNo ",
                new SqlParameter("@ResponseMessage", (object)responseMessage ?? string.Empty),
                new SqlParameter("@ResponseResult", responseResult),
                new SqlParameter("@TypeNo", typeNo),
                new SqlParameter("@FinancYear", (object)financeYear ?? DBNull.Value),
                new SqlParameter("@FactNo", factNo));
            return string.Empty;
        }

        /// <summary>
        /// Returns false only when the stored ResponseResult is 0. A missing row, a null or a
        /// non-numeric result all give true, which allows the send.
        /// </summary>
        public bool CheckOk(Int64 idRD)
        {
            // With several rows for one idRD and no ORDER BY, whichever row comes back first
            // decides.
            DataTable dt = Utility.DataAdapter(string.Format(@" SELECT ResponseResult FROM [dbo].[Idm_SupplyChain_TTAC_Receiving_Logs]
                        Where idRD = {0}                                       
                ",idRD));

            if (dt.Rows.Count > 0)
            {
                // -1 is the fallback when conversion fails. For example, 255 gives true, a NULL
                // left by PreSubmit gives -1 and so true, and 0 gives false.
                int rr = -1;
                try
                {
                    // Convert.ToInt32 throws on DBNull, and rr then stays -1.
                    rr = Convert.ToInt32(dt.Rows[0][0]);
                }
                catch
                {

                }
                if(rr==0) return false;
                return true;
            }
            else
                return true;
        }
        /// <summary>
        /// Same rule as CheckOk for the factor log: only a stored 0 blocks a resend.
        /// </summary>
        public bool CheckOkFactor(int typeNo, string financeYear, int factNo)
        {
            DataTable dt = QueryWithParameters(@" SELECT ResponseResult FROM [dbo].[Idm_SupplyChain_TTAC_Factor_Logs]
                        Where TypeNo = @TypeNo AND FinancYear = @FinancYear AND FactNo=@FactNo                                       
                ",
                new SqlParameter("@TypeNo", typeNo),
                new SqlParameter("@FinancYear", (object)financeYear ?? DBNull.Value),
                new SqlParameter("@FactNo", factNo));

            if (dt.Rows.Count > 0)
            {
                // Same -1 fallback as CheckOk, so a NULL result left by PreSubmitFactor allows the
                // send.
                int rr = -1;
                try
                {
                    rr = Convert.ToInt32(dt.Rows[0][0]);
                }
                catch
                {

                }
                if (rr == 0) return false;
                return true;
            }
            else
                return true;
        }
        /// <summary>
        /// Sends each ObjectEvent in the XML, split into chunks of at most 100 quantity elements.
        /// Each chunk goes out as its own event with a new Guid, and the eventID in the XML is read
        /// but not sent.
        /// </summary>
        public async Task<string> SendToWebServiceSingle(Int64 idRD, string XML)
        {
            // A stored 0, the status treated as success below, ends the call before the XML is
            // parsed, and the method returns an empty string.
            if(!CheckOk(idRD)) return string.Empty;
            
            Authentication _protocolParamenter = new Authentication() 
            { 
                UserName = _userName, 
                Password = _password,
            };
            // Malformed XML, or a missing element used with .Value below, throws before any try
            // block. That exception reaches the caller and nothing is logged.
            var doc = XDocument.Parse(XML);
            // Descendants finds ObjectEvent elements at any depth, in document order.
            var eventXmlList = doc.Descendants("ObjectEvent").Select(xml2 => xml2).ToArray();
            ObjectEvent[] eventsList = new ObjectEvent[eventXmlList.Length];
            for (int i = 0; i < eventsList.Length;i++ )
            {
                Guid _eventID = Guid.NewGuid();
                string xEventId = eventXmlList[i].Element("eventID").Value;
                string xEventTime = eventXmlList[i].Element("eventTime").Value;
                string xAction = eventXmlList[i].Element("action").Value; //OBSERVE 
                string xBizStep = eventXmlList[i].Element("bizStep").Value;
                string xDisposition = eventXmlList[i].Element("disposition").Value;
                string xBizLocation = eventXmlList[i].Element("bizLocation").Element("id").Value;
                string xReadPoint = eventXmlList[i].Element("readPoint").Element("id").Value;
                // Descendants flattens every nested element, so each element under destinationList
                // becomes one Destination.
                List<XElement> xExtension_DestinationList = eventXmlList[i].Element("extension").Element("destinationList").Descendants().ToList();
                // Elements takes only direct quantityElement children, unlike the Descendants
                // calls for the destination and source lists.
                List<XElement> xExtension_QuantityElement = eventXmlList[i].Element("extension").Element("quantityList").Elements("quantityElement").ToList();
                List<XElement> xExtension_SourceList = eventXmlList[i].Element("extension").Element("sourceList").Descendants().ToList();
                // Inserts the log row only if none exists. Each chunk's PostSubmit then overwrites
                // the same row until a chunk fails, so the first failure is the one kept.
                new TTACBiz().PreSubmit(idRD);
                try
                {
                        // Convert.ToDateTime parses with the current culture. A parse failure
                        // jumps to the catch below and is logged with result 255.
                        DateTime _eventTime = Convert.ToDateTime(xEventTime);
                        ReadPoint _readPoint = new ReadPoint();
                        _readPoint.Id = xReadPoint;
                        BusinessLocation _bizLocation = new BusinessLocation();
                        _bizLocation.Id = xBizLocation;
                        string _action = xAction;
                        Source[] _sourceList = new Source[xExtension_SourceList.Count];
                        for (int j = 0; j < xExtension_SourceList.Count; j++)
                        {
                            _sourceList[j] = new Source();
                            try
                            {
                                _sourceList[j].Id = xExtension_SourceList[j].Value;
                            }
                            catch
                            {
                                _sourceList[j].Id = string.Empty;
                            }
                            try
                            {
                                // LastAttribute is null for an element without attributes, and the
                                // catch then sets Type to empty.
                                _sourceList[j].Type = xExtension_SourceList[j].LastAttribute.Value;
                            }
                            catch
                            {
                                _sourceList[j].Type = string.Empty;
                            }
                        }
                        Destination[] _destinationList = new Destination[1];
                        _destinationList = new Destination[xExtension_DestinationList.Count];
                        for (int j = 0; j < xExtension_DestinationList.Count; j++)
                        {
                            _destinationList[j] = new Destination();
                            try
                            {
                                _destinationList[j].Id = xExtension_DestinationList[j].Value;
                            }
                            catch
                            {
                                _destinationList[j].Id = string.Empty;
                            }
                            try
                            {
                                _destinationList[j].Type = xExtension_DestinationList[j].LastAttribute.Value;
                            }
                            catch
                            {
                                _destinationList[j].Type = string.Empty;
                            }
                        }
                        
                        int count = 0;
                        for (int j = 0; j < xExtension_QuantityElement.Count; j++)
                        {
                            // A quantityElement without an epcClass child throws a
                            // NullReferenceException here, which the catch logs as 255.
                            if (!string.IsNullOrEmpty(xExtension_QuantityElement[j].Element("epcClass").Value))
                            {
                                count++;
                            }
                        }
                        // 250 quantity elements give chunks of 100, 100 and 50.
                        List<List<XElement>> chunkedArrays = SplitMyArray(xExtension_QuantityElement, 100);

                    // After the first non-zero status, later chunks are still sent but not logged.
                    // For example, statuses 0, 5, 0 leave status 5 stored.
                    bool chunkFailed = false;
                    foreach (List<XElement> chunk in chunkedArrays)
                    {
                        // The array is sized to this chunk's non-empty epcClass count. A chunk of
                        // 100 with 3 empty ones gets 97 slots.
                        QuantityElement[] _quantityList = new QuantityElement[chunk.Count(x => !string.IsNullOrEmpty(x.Element("epcClass").Value))];

                        for (int correctIndex = 0, j = 0; j < chunk.Count; j++)
                        {
                            // Elements with an empty epcClass are skipped and do not advance
                            // correctIndex.
                            if (!string.IsNullOrEmpty(chunk[j].Element("epcClass").Value))
                            {
                                _quantityList[correctIndex] = new QuantityElement();
                                XElement xQuantityElement_Ilmd = chunk[j].Element("ilmd");
                                // MD and XD go through the same culture-dependent
                                // Convert.ToDateTime as the event time.
                                Ilmd _Ilmd = new Ilmd()
                                {
                                    LotNumber = xQuantityElement_Ilmd.Element("lotNumber").Value,
                                    MD = Convert.ToDateTime(xQuantityElement_Ilmd.Element("MD").Value),
                                    XD = Convert.ToDateTime(xQuantityElement_Ilmd.Element("XD").Value),
                                };
                                _quantityList[correctIndex].EpcClass = chunk[j].Element("epcClass").Value;
                                _quantityList[correctIndex].IRC = chunk[j].Element("IRC").Value;
                                _quantityList[correctIndex].Quantity = chunk[j].Element("quantity").Value;
                                _quantityList[correctIndex].UOM = chunk[j].Element("uom").Value;
                                _quantityList[correctIndex].ILMD = _Ilmd;

                                correctIndex++;
                            }
                        }


                        // Every chunk of an event reuses the same source and destination arrays;
                        // only the quantity list differs.
                        ObjectEventExtension _extention = new ObjectEventExtension()
                        {
                            DestinationList = _destinationList,
                            QuantityList = _quantityList,
                            SourceList = _sourceList,
                        };
                        // The slot is replaced for each chunk, so after the loop it holds the last
                        // chunk's event.
                        eventsList[i] = new ObjectEvent();
                        eventsList[i].EventID = Guid.NewGuid();
                        eventsList[i].EventTime = _eventTime;
                        eventsList[i].Action = _action;
                        eventsList[i].BizLocation = _bizLocation;
                        eventsList[i].BizStep = xBizStep;
                        eventsList[i].Disposition = xDisposition;
                        eventsList[i].Extension = _extention;
                        eventsList[i].ReadPoint = _readPoint;
                        // The string names an endpoint configuration that the generated client
                        // looks up in the application config.
                        StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
                        ObjectEvent[] sendList = new ObjectEvent[] { eventsList[i] };


                        // The call is synchronous. The method has no await, so all sends finish
                        // before the returned Task completes.
                        var response = client.CaptureWithResponse(sendList, _protocolParamenter);
                        string message = string.Empty;
                        int ResponseId = 0;
                        // Message format is "StatusCode:<code> - <message>", with the code also
                        // stored separately.
                        message = string.Format("StatusCode:{0} - {1}", response.StatusCode, response.Message);
                        ResponseId = response.StatusCode;
                        client.Close();
                        if (!chunkFailed) new TTACBiz().PostSubmit(idRD, message, ResponseId);
                        chunkFailed |= ResponseId != 0;
                    }
                }
                catch (Exception ex)
                {
                    // Writes even after a failed chunk was logged, so an exception replaces that
                    // status with 255. A null InnerException formats as empty text after the "::".
                    new TTACBiz().PostSubmit(idRD, string.Format("{0}::{1}", ex.Message, ex.InnerException), 255);
                }
            }
            // The same text is returned whether the sends succeeded, failed or were never logged.
            // Only the CheckOk stop returns an empty string.
            return "logs are saved into db";
        }

        /// <summary>
        /// Splits into consecutive lists of at most size items, keeping their order. An empty input
        /// gives an empty result, and size must be above zero.
        /// </summary>
        public List<List<XElement>> SplitMyArray(List<XElement> array, int size)
        {
            List<List<XElement>> arrays = new List<List<XElement>>();

            // The float division makes the last partial chunk count: 5 items with size 2 give 2.5,
            // so i runs 0, 1 and 2.
            for (int i = 0; i < (float)array.Count / size; i++)
            {
                // For 250 items with size 100, i = 2 skips 200 and takes the last 50. The list is
                // copied to an array on every pass.
                arrays.Add(array.ToArray().Skip(i * size).Take(size).ToList());
            }
            return arrays;
        }

        /// <summary>
        /// Like SendToWebServiceSingle, but sends all quantity elements of an event at once and
        /// logs to the factor log by TypeNo, FinancYear and FactNo.
        /// </summary>
        public string SendToWebServiceSingleFactor(int typeNo, string financeYear, int factNo, string XML)
        {
            // A stored 0 for this factor stops the whole send before parsing.
            if (!CheckOkFactor(typeNo, financeYear, factNo)) return string.Empty;

            Authentication _protocolParamenter = new Authentication()
            {
                UserName = _userName,
                Password = _password,
            };
            var doc = XDocument.Parse(XML);
            var eventXmlList = doc.Descendants("ObjectEvent").Select(xml2 => xml2).ToArray();
            ObjectEvent[] eventsList = new ObjectEvent[eventXmlList.Length];
            for (int i = 0; i < eventsList.Length; i++)
            {
                Guid _eventID = Guid.NewGuid();
                string xEventId = eventXmlList[i].Element("eventID").Value;
                string xEventTime = eventXmlList[i].Element("eventTime").Value;
                string xAction = eventXmlList[i].Element("action").Value; //OBSERVE 
                string xBizStep = eventXmlList[i].Element("bizStep").Value;
                string xDisposition = eventXmlList[i].Element("disposition").Value;
                string xBizLocation = eventXmlList[i].Element("bizLocation").Element("id").Value;
                string xReadPoint = eventXmlList[i].Element("readPoint").Element("id").Value;
                List<XElement> xExtension_DestinationList = eventXmlList[i].Element("extension").Element("destinationList").Descendants().ToList();
                List<XElement> xExtension_QuantityElement = eventXmlList[i].Element("extension").Element("quantityList").Elements("quantityElement").ToList();
                List<XElement> xExtension_SourceList = eventXmlList[i].Element("extension").Element("sourceList").Descendants().ToList();
                // All events in the XML share one factor log row, because the key does not depend
                // on the event.
                new TTACBiz().PreSubmitFactor(typeNo, financeYear, factNo);
                try
                {
                    DateTime _eventTime = Convert.ToDateTime(xEventTime);
                    ReadPoint _readPoint = new ReadPoint();
                    _readPoint.Id = xReadPoint;
                    BusinessLocation _bizLocation = new BusinessLocation();
                    _bizLocation.Id = xBizLocation;
                    string _action = xAction;
                    Source[] _sourceList = new Source[xExtension_SourceList.Count];
                    for (int j = 0; j < xExtension_SourceList.Count; j++)
                    {
                        _sourceList[j] = new Source();
                        try
                        {
                            _sourceList[j].Id = xExtension_SourceList[j].Value;
                        }
                        catch
                        {
                            _sourceList[j].Id = string.Empty;
                        }
                        try
                        {
                            _sourceList[j].Type = xExtension_SourceList[j].LastAttribute.Value;
                        }
                        catch
                        {
                            _sourceList[j].Type = string.Empty;
                        }
                    }
                    Destination[] _destinationList = new Destination[1];
                    _destinationList = new Destination[xExtension_DestinationList.Count];
                    for (int j = 0; j < xExtension_DestinationList.Count; j++)
                    {
                        _destinationList[j] = new Destination();
                        try
                        {
                            _destinationList[j].Id = xExtension_DestinationList[j].Value;
                        }
                        catch
                        {
                            _destinationList[j].Id = string.Empty;
                        }
                        try
                        {
                            _destinationList[j].Type = xExtension_DestinationList[j].LastAttribute.Value;
                        }
                        catch
                        {
                            _destinationList[j].Type = string.Empty;
                        }
                    }

                    int count = 0;
                    for (int j = 0; j < xExtension_QuantityElement.Count; j++)
                    {
                        if (!string.IsNullOrEmpty(xExtension_QuantityElement[j].Element("epcClass").Value))
                        {
                            count++;
                        }
                    }
                    // Sized to the non-empty epcClass count, so every slot is filled by the loop
                    // below.
                    QuantityElement[] _quantityList = new QuantityElement[count];
                    int correctIndex = 0;

                    for (int j = 0; j < xExtension_QuantityElement.Count; j++)
                    {
                        if (!string.IsNullOrEmpty(xExtension_QuantityElement[j].Element("epcClass").Value))
                        {
                            _quantityList[correctIndex] = new QuantityElement();
                            XElement xQuantityElement_Ilmd = xExtension_QuantityElement[j].Element("ilmd");
                            Ilmd _Ilmd = new Ilmd()
                            {
                                LotNumber = xQuantityElement_Ilmd.Element("lotNumber").Value,
                                MD = Convert.ToDateTime(xQuantityElement_Ilmd.Element("MD").Value),
                                XD = Convert.ToDateTime(xQuantityElement_Ilmd.Element("XD").Value),
                            };
                            _quantityList[correctIndex].EpcClass = xExtension_QuantityElement[j].Element("epcClass").Value;
                            _quantityList[correctIndex].IRC = xExtension_QuantityElement[j].Element("IRC").Value;
                            _quantityList[correctIndex].Quantity = xExtension_QuantityElement[j].Element("quantity").Value;
                            _quantityList[correctIndex].UOM = xExtension_QuantityElement[j].Element("uom").Value;
                            _quantityList[correctIndex].ILMD = _Ilmd;

                            correctIndex++;
                        }
                    }


                    ObjectEventExtension _extention = new ObjectEventExtension()
                    {
                        DestinationList = _destinationList,
                        QuantityList = _quantityList,
                        SourceList = _sourceList,
                    };
                    eventsList[i] = new ObjectEvent();
                    // Uses the Guid made for this event; the XML eventID is not sent.
                    eventsList[i].EventID = _eventID;
                    eventsList[i].EventTime = _eventTime;
                    eventsList[i].Action = _action;
                    eventsList[i].BizLocation = _bizLocation;
                    eventsList[i].BizStep = xBizStep;
                    eventsList[i].Disposition = xDisposition;
                    eventsList[i].Extension = _extention;
                    eventsList[i].ReadPoint = _readPoint;
                    StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
                    ObjectEvent[] sendList = new ObjectEvent[] { eventsList[i] };
                    

                    var response = client.CaptureWithResponse(sendList, _protocolParamenter);
                    string message = string.Empty;
                    int ResponseId = 0;
                    message = string.Format("StatusCode:{0} - {1}", response.StatusCode, response.Message);
                    ResponseId = response.StatusCode;
                    client.Close();
                    // Every event's status is written, unlike the chunked send, so the last
                    // event's status is the one stored.
                    new TTACBiz().PostSubmitFactor(typeNo, financeYear, factNo, message, ResponseId);
                }
                catch (Exception ex)
                {
                    // As in the single send, an exception is stored as result 255 with the message
                    // and inner exception text.
                    new TTACBiz().PostSubmitFactor(typeNo, financeYear, factNo, string.Format("{0}::{1}", ex.Message, ex.InnerException), 255);
                }
            }
            // The text is returned whatever the outcome. Only the CheckOkFactor stop returns an
            // empty string.
            return "logs are saved into db";
        }

        /// <summary>
        /// Only non-empty arguments are set as filters. Returns the single page requested by
        /// pageNo.
        /// </summary>
        public List<SearchProductResult> SearchProductsWithResponse(string gtin, string irc, string genericName, string registrantOwnerNationalCode,int pageNo)
        {
            Authentication _protocolParamenter = new Authentication()
            {
                UserName = _userName,
                Password = _password,
            };

            StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
            SearchProductParameter param = new SearchProductParameter();
            // A null or empty argument leaves that filter property at its default, so the service
            // does not filter on it.
            if (!string.IsNullOrEmpty(gtin))
            {
                param.GTIN = gtin;
            }
            if (!string.IsNullOrEmpty(genericName))
            {
                param.GenericName = genericName;
            }
            if (!string.IsNullOrEmpty(irc))
            {
                param.IRC = irc;
            }
            if (!string.IsNullOrEmpty(registrantOwnerNationalCode))
            {
                param.RegistrantOwnerNationalCode = registrantOwnerNationalCode;
            }
            List<SearchProductResult> result = new List<SearchProductResult>();
            
            // pageNo is passed as given, and only that one page is returned.
            param.PageNumber = pageNo;
            var searchResult = client.SearchProductsWithResponse(param, _protocolParamenter);
            // AddRange throws if the service returns null.
            result.AddRange(searchResult);
            return result;
        }

        /// <summary>
        /// An empty gln leaves GLN unset, so the search runs with only the page number.
        /// </summary>
        public List<SearchBranchResult> SearchBranchesWithResponse( string gln, int pageNo)
        {
            Authentication _protocolParamenter = new Authentication()
            {
                UserName = _userName,
                Password = _password,
            };            
            StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
            SearchBranchParameter param = new SearchBranchParameter();
            if (!string.IsNullOrEmpty(gln))
            {
                param.GLN = gln;
            }
            List<SearchBranchResult> result = new List<SearchBranchResult>();
            param.PageNumber = pageNo;
            // result is a new list, so callers can change it without affecting the service
            // response array.
            var searchResult = client.SearchBranchesWithResponse(param, _protocolParamenter);
            result.AddRange(searchResult);
            return result;
        }

        /// <summary>
        /// registrantOwnerNationalCode is mapped to the service's OwnerNationalCode field.
        /// </summary>
        public List<SearchPharmacyResult> SearchPharmaciesWithResponse(string gln, string registrantOwnerNationalCode, int pageNo)
        {
            Authentication _protocolParamenter = new Authentication()
            {
                UserName = _userName,
                Password = _password,
            };
            StatisticsServiceClient client = new StatisticsServiceClient("StatisticsService_Soap1.2_Endpoint");
            SearchPharmacyParameter param = new SearchPharmacyParameter();
            if (!string.IsNullOrEmpty(gln))
            {
                param.GLN = gln;
            }
            if (!string.IsNullOrEmpty(registrantOwnerNationalCode))
            {
                param.OwnerNationalCode = registrantOwnerNationalCode;
            }
            List<SearchPharmacyResult> result = new List<SearchPharmacyResult>();

            param.PageNumber = pageNo;
            // Like the other searches, each call creates a new client and one page of results is
            // copied into a list.
            var searchResult = client.SearchPharmaciesWithResponse(param, _protocolParamenter);
            result.AddRange(searchResult);
            return result;
        }
    }
}
