// Stand-in for the TTAC statistics web service (IStatisticsService) that 003_ZenriRiaBiz calls: the operations it calls, answered from the events it is sent.
// Port: first argument, else TTAC_PORT, else 8733; the client's setting TTACServiceAddress points at http://localhost:<port>/StatisticsService.svc.
using System.Net;
using System.Text;
using System.Xml.Linq;

XNamespace soap = "http://www.w3.org/2003/05/soap-envelope", wsa = "http://www.w3.org/2005/08/addressing", tempuri = "http://tempuri.org/",
    dc = "http://schemas.datacontract.org/2004/07/TTAC", xsi = "http://www.w3.org/2001/XMLSchema-instance";
string port = args.Length > 0 ? args[0] : Environment.GetEnvironmentVariable("TTAC_PORT") ?? "8733";
var listener = new HttpListener();
listener.Prefixes.Add($"http://localhost:{port}/");
listener.Start();
Console.WriteLine($"TTAC stand-in on http://localhost:{port}/StatisticsService.svc");

while (true)
{
    var ctx = listener.GetContext();
    try
    {
        var request = XDocument.Load(ctx.Request.InputStream);
        string action = request.Descendants(wsa + "Action").FirstOrDefault()?.Value
            ?? ctx.Request.ContentType?.Split(';').Select(p => p.Trim()).FirstOrDefault(p => p.StartsWith("action="))?[7..].Trim('"') ?? "";
        string op = action[(action.LastIndexOf('/') + 1)..];
        XElement result = op switch
        {
            "Capture" => null,
            "CaptureWithResponse" => Response(Check(request)),
            "SearchProductsWithResponse" or "SearchBranchesWithResponse" or "SearchPharmaciesWithResponse" => new XElement(tempuri + op + "Result"),
            _ => throw new NotSupportedException("operation " + op)
        };
        Console.WriteLine($"{DateTime.Now:HH:mm:ss} {op}");
        var body = new XElement(tempuri + op + "Response", result);
        Reply(ctx, 200, action + "Response", request, body);
    }
    catch (Exception ex)
    {
        Reply(ctx, 500, "http://www.w3.org/2005/08/addressing/soap/fault", null,
            new XElement(soap + "Fault", new XElement(soap + "Code", new XElement(soap + "Value", "soap:Receiver")),
                new XElement(soap + "Reason", new XElement(soap + "Text", new XAttribute(XNamespace.Xml + "lang", "en"), ex.Message))));
    }
}

// Every quantity needs its GTIN (EpcClass): the first one without it is refused with code 87, as the service does; otherwise the capture is accepted (0).
(int code, string message) Check(XDocument request)
{
    var quantities = request.Descendants(dc + "QuantityElement").ToList();
    if (quantities.Count == 0) return (1, "رویدادی برای ثبت ارسال نشده است.");
    var empty = quantities.FirstOrDefault(q => string.IsNullOrWhiteSpace((string)q.Element(dc + "EpcClass")));
    if (empty != null) return (87, $"GTIN فرآورده با شناسه {(string)empty.Element(dc + "IRC")} خالی است.");
    return (0, $"{request.Descendants(dc + "EventID").Count()} رویداد ثبت شد.");
}

XElement Response((int code, string message) r) => new XElement(tempuri + "CaptureWithResponseResult",
    new XAttribute(XNamespace.Xmlns + "b", dc), new XAttribute(XNamespace.Xmlns + "i", xsi),
    new XElement(dc + "Message", r.message), new XElement(dc + "StatusCode", r.code), new XElement(dc + "Successed", r.code == 0 ? "true" : "false"));

void Reply(HttpListenerContext ctx, int status, string action, XDocument request, XElement body)
{
    var header = new XElement(soap + "Header", new XElement(wsa + "Action", new XAttribute(soap + "mustUnderstand", "1"), action));
    var id = request?.Descendants(wsa + "MessageID").FirstOrDefault()?.Value;
    if (id != null) header.Add(new XElement(wsa + "RelatesTo", id));
    var envelope = new XElement(soap + "Envelope", new XAttribute(XNamespace.Xmlns + "s", soap), new XAttribute(XNamespace.Xmlns + "a", wsa), header, new XElement(soap + "Body", body));
    byte[] bytes = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting));
    ctx.Response.StatusCode = status;
    ctx.Response.ContentType = "application/soap+xml; charset=utf-8";
    ctx.Response.OutputStream.Write(bytes);
    ctx.Response.Close();
}
