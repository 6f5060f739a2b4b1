#pragma warning disable 1591

namespace ZenriRia.Biz.TTACServiceRefrence {
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(ConfigurationName="TTACServiceRefrence.IStatisticsService")]
    public interface IStatisticsService {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/Capture", ReplyAction="http://tempuri.org/IStatisticsService/CaptureResponse")]
        void Capture(ZenriRia.Biz.TTACServiceRefrence.EpcisEvent[] events, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/Capture", ReplyAction="http://tempuri.org/IStatisticsService/CaptureResponse")]
        System.Threading.Tasks.Task CaptureAsync(ZenriRia.Biz.TTACServiceRefrence.EpcisEvent[] events, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/CaptureWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/CaptureWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.CaptureResponse CaptureWithResponse(ZenriRia.Biz.TTACServiceRefrence.EpcisEvent[] events, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/CaptureWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/CaptureWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.CaptureResponse> CaptureWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.EpcisEvent[] events, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/GetCaptureStatus", ReplyAction="http://tempuri.org/IStatisticsService/GetCaptureStatusResponse")]
        void GetCaptureStatus(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/GetCaptureStatus", ReplyAction="http://tempuri.org/IStatisticsService/GetCaptureStatusResponse")]
        System.Threading.Tasks.Task GetCaptureStatusAsync(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/GetCaptureStatusWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/GetCaptureStatusWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.CaptureResponse GetCaptureStatusWithResponse(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/GetCaptureStatusWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/GetCaptureStatusWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.CaptureResponse> GetCaptureStatusWithResponseAsync(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/ChangePassword", ReplyAction="http://tempuri.org/IStatisticsService/ChangePasswordResponse")]
        void ChangePassword(string newPassword, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/ChangePassword", ReplyAction="http://tempuri.org/IStatisticsService/ChangePasswordResponse")]
        System.Threading.Tasks.Task ChangePasswordAsync(string newPassword, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/ChangePasswordWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/ChangePasswordWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.CaptureResponse ChangePasswordWithResponse(string newPassword, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/ChangePasswordWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/ChangePasswordWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.CaptureResponse> ChangePasswordWithResponseAsync(string newPassword, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/CancelCapture", ReplyAction="http://tempuri.org/IStatisticsService/CancelCaptureResponse")]
        void CancelCapture(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/CancelCapture", ReplyAction="http://tempuri.org/IStatisticsService/CancelCaptureResponse")]
        System.Threading.Tasks.Task CancelCaptureAsync(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, ZenriRia.Biz.TTACServiceRefrence.CallbackService callbackService);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/CancelCaptureWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/CancelCaptureWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.CaptureResponse CancelCaptureWithResponse(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/CancelCaptureWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/CancelCaptureWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.CaptureResponse> CancelCaptureWithResponseAsync(System.Guid eventId, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/DeclareDebtWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/DeclareDebtWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.CaptureResponse DeclareDebtWithResponse(ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, string debtorGln, decimal amount);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/DeclareDebtWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/DeclareDebtWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.CaptureResponse> DeclareDebtWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.Authentication authentication, string debtorGln, decimal amount);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchProductsWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchProductsWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.SearchProductResult[] SearchProductsWithResponse(ZenriRia.Biz.TTACServiceRefrence.SearchProductParameter searchProductParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchProductsWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchProductsWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.SearchProductResult[]> SearchProductsWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.SearchProductParameter searchProductParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchPharmaciesWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchPharmaciesWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.SearchPharmacyResult[] SearchPharmaciesWithResponse(ZenriRia.Biz.TTACServiceRefrence.SearchPharmacyParameter searchPharmacyParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchPharmaciesWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchPharmaciesWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.SearchPharmacyResult[]> SearchPharmaciesWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.SearchPharmacyParameter searchPharmacyParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchProducersWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchProducersWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.SearchProducerResult[] SearchProducersWithResponse(ZenriRia.Biz.TTACServiceRefrence.SearchProducerParameter searchProducerParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchProducersWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchProducersWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.SearchProducerResult[]> SearchProducersWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.SearchProducerParameter searchProducerParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchBranchesWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchBranchesWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.SearchBranchResult[] SearchBranchesWithResponse(ZenriRia.Biz.TTACServiceRefrence.SearchBranchParameter searchBranchParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchBranchesWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchBranchesWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.SearchBranchResult[]> SearchBranchesWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.SearchBranchParameter searchBranchParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchStockWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchStockWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.SearchStockResult[] SearchStockWithResponse(ZenriRia.Biz.TTACServiceRefrence.SearchStockParameter searchStockParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SearchStockWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SearchStockWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.SearchStockResult[]> SearchStockWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.SearchStockParameter searchStockParameter, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SendPartnerProblemWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SendPartnerProblemWithResponseResponse")]
        ZenriRia.Biz.TTACServiceRefrence.CaptureResponse SendPartnerProblemWithResponse(ZenriRia.Biz.TTACServiceRefrence.PartnerProblemParameter partnerProblem, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IStatisticsService/SendPartnerProblemWithResponse", ReplyAction="http://tempuri.org/IStatisticsService/SendPartnerProblemWithResponseResponse")]
        System.Threading.Tasks.Task<ZenriRia.Biz.TTACServiceRefrence.CaptureResponse> SendPartnerProblemWithResponseAsync(ZenriRia.Biz.TTACServiceRefrence.PartnerProblemParameter partnerProblem, ZenriRia.Biz.TTACServiceRefrence.Authentication authentication);
    }
}

#pragma warning restore 1591
