// The client side of the TTAC statistics service (the generated proxy that IStatisticsService.cs belongs to): data contracts and the client, pointed at the address in the setting TTACServiceAddress.
using System;
using System.Configuration;
using System.Runtime.Serialization;
using System.ServiceModel;
using System.ServiceModel.Channels;

namespace ZenriRia.Biz.TTACServiceRefrence
{
    /// <summary>
    /// Every data contract below uses this namespace; the serializer matches elements by name and
    /// namespace, so it has to equal the one the service's contracts use or members arrive unset.
    /// </summary>
    static class Ns { public const string V = "http://schemas.datacontract.org/2004/07/TTAC"; }

    /// <summary>
    /// Credentials passed as a separate argument on every service call below; both members are
    /// plain strings.
    /// </summary>
    [DataContract(Namespace = Ns.V)] public class Authentication { [DataMember] public string UserName { get; set; } [DataMember] public string Password { get; set; } }
    [DataContract(Namespace = Ns.V)] public class CallbackService { [DataMember] public string Url { get; set; } }
    /// <summary>
    /// Member names go on the wire as the property names, since no DataMember here sets Name, so
    /// renaming Successed or any other property changes the message.
    /// </summary>
    [DataContract(Namespace = Ns.V)] public class CaptureResponse { [DataMember] public int StatusCode { get; set; } [DataMember] public string Message { get; set; } [DataMember] public bool Successed { get; set; } }

    /// <summary>
    /// KnownType lets an element typed EpcisEvent be an ObjectEvent at run time; without it the
    /// serializer throws on the derived instance instead of writing it.
    /// </summary>
    [DataContract(Namespace = Ns.V), KnownType(typeof(ObjectEvent))]
    public class EpcisEvent
    {
        [DataMember] public Guid EventID { get; set; }
        [DataMember] public DateTime EventTime { get; set; }
        [DataMember] public string Action { get; set; }
        [DataMember] public string BizStep { get; set; }
        [DataMember] public string Disposition { get; set; }
        [DataMember] public ReadPoint ReadPoint { get; set; }
        [DataMember] public BusinessLocation BizLocation { get; set; }
    }
    /// <summary>
    /// The only derived event known to the serializer; its Extension carries the quantities,
    /// sources and destinations.
    /// </summary>
    [DataContract(Namespace = Ns.V)] public class ObjectEvent : EpcisEvent { [DataMember] public ObjectEventExtension Extension { get; set; } }
    [DataContract(Namespace = Ns.V)]
    public class ObjectEventExtension
    {
        /// <summary>
        /// Arrays left null are written as nil elements rather than as empty lists.
        /// </summary>
        [DataMember] public QuantityElement[] QuantityList { get; set; }
        [DataMember] public Source[] SourceList { get; set; }
        [DataMember] public Destination[] DestinationList { get; set; }
    }
    [DataContract(Namespace = Ns.V)]
    public class QuantityElement
    {
        [DataMember] public string EpcClass { get; set; }
        [DataMember] public string IRC { get; set; }
        [DataMember] public string Quantity { get; set; }
        [DataMember] public string UOM { get; set; }
        [DataMember] public Ilmd ILMD { get; set; }
    }
    /// <summary>
    /// MD and XD are non-nullable, so they are always sent; left unset they go out as
    /// DateTime.MinValue.
    /// </summary>
    [DataContract(Namespace = Ns.V)] public class Ilmd { [DataMember] public string LotNumber { get; set; } [DataMember] public DateTime MD { get; set; } [DataMember] public DateTime XD { get; set; } }
    [DataContract(Namespace = Ns.V)] public class ReadPoint { [DataMember] public string Id { get; set; } }
    [DataContract(Namespace = Ns.V)] public class BusinessLocation { [DataMember] public string Id { get; set; } }
    [DataContract(Namespace = Ns.V)] public class Source { [DataMember] public string Id { get; set; } [DataMember] public string Type { get; set; } }
    [DataContract(Namespace = Ns.V)] public class Destination { [DataMember] public string Id { get; set; } [DataMember] public string Type { get; set; } }

    [DataContract(Namespace = Ns.V)]
    public class SearchProductParameter
    {
        /// <summary>
        /// Search filters plus the page to fetch; PageNumber is an int, so an unset one is sent as
        /// 0.
        /// </summary>
        [DataMember] public string GTIN { get; set; } [DataMember] public string IRC { get; set; } [DataMember] public string GenericName { get; set; }
        [DataMember] public string RegistrantOwnerNationalCode { get; set; } [DataMember] public int PageNumber { get; set; }
    }
    [DataContract(Namespace = Ns.V)] public class SearchBranchParameter { [DataMember] public string GLN { get; set; } [DataMember] public int PageNumber { get; set; } }
    [DataContract(Namespace = Ns.V)] public class SearchPharmacyParameter { [DataMember] public string GLN { get; set; } [DataMember] public string OwnerNationalCode { get; set; } [DataMember] public int PageNumber { get; set; } }
    /// <summary>
    /// This and the following contracts declare no members: they serialize as empty elements, and
    /// nothing the service puts inside a result element is read into a property.
    /// </summary>
    [DataContract(Namespace = Ns.V)] public class SearchProducerParameter { }
    [DataContract(Namespace = Ns.V)] public class SearchStockParameter { }
    [DataContract(Namespace = Ns.V)] public class PartnerProblemParameter { }
    [DataContract(Namespace = Ns.V)] public class SearchProductResult { }
    [DataContract(Namespace = Ns.V)] public class SearchBranchResult { }
    [DataContract(Namespace = Ns.V)] public class SearchPharmacyResult { }
    [DataContract(Namespace = Ns.V)] public class SearchProducerResult { }
    [DataContract(Namespace = Ns.V)] public class SearchStockResult { }

    /// <summary>
    /// Each method hands its arguments to Channel, the proxy WCF builds for IStatisticsService from
    /// the binding and address set in the constructor, and returns what the service replies.
    /// </summary>
    public class StatisticsServiceClient : ClientBase<IStatisticsService>
    {
        // SOAP 1.2 over HTTP, as the endpoint's name says; the address comes from the setting, a local one only when the setting is missing.
        public StatisticsServiceClient(string endpointConfigurationName)
            : base(new CustomBinding(new TextMessageEncodingBindingElement(MessageVersion.Soap12WSAddressing10, System.Text.Encoding.UTF8), new HttpTransportBindingElement { MaxReceivedMessageSize = int.MaxValue }),
                   new EndpointAddress(ConfigurationManager.AppSettings["TTACServiceAddress"] ?? "http://localhost:8733/StatisticsService.svc")) { }

        // The events go as an array of their declared type: Mono's serializer can't write the ObjectEvent[] that TTACBiz passes as EpcisEvent[].
        public void Capture(EpcisEvent[] events, Authentication authentication, CallbackService callbackService) => Channel.Capture(Array.ConvertAll(events, e => e), authentication, callbackService);
        /// <summary>
        /// Same identity copy as Capture: an ObjectEvent[] of three passed as EpcisEvent[] becomes
        /// a new EpcisEvent[] holding the same three references; a null array makes
        /// Array.ConvertAll throw ArgumentNullException before anything is sent.
        /// </summary>
        public CaptureResponse CaptureWithResponse(EpcisEvent[] events, Authentication authentication) => Channel.CaptureWithResponse(Array.ConvertAll(events, e => e), authentication);
        /// <summary>
        /// Search calls pass their parameter object through unchanged; the reply is an array of
        /// result contracts.
        /// </summary>
        public SearchProductResult[] SearchProductsWithResponse(SearchProductParameter p, Authentication authentication) => Channel.SearchProductsWithResponse(p, authentication);
        public SearchBranchResult[] SearchBranchesWithResponse(SearchBranchParameter p, Authentication authentication) => Channel.SearchBranchesWithResponse(p, authentication);
        public SearchPharmacyResult[] SearchPharmaciesWithResponse(SearchPharmacyParameter p, Authentication authentication) => Channel.SearchPharmaciesWithResponse(p, authentication);
    }
}
