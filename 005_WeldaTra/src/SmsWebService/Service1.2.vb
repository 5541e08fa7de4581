' Declares the completion events of a SOAP web service client proxy, which gets its HTTP transport
' and message serialization from SoapHttpClientProtocol. Each remote operation has one event,
' named after the operation with a Completed suffix and typed by its own handler delegate. In the
' usual asynchronous pattern of such proxies, a caller subscribes to an operation's event, starts
' the call, and then receives the outcome when the proxy raises that event. Visual Basic lets only
' the declaring class raise these events, so Service1 itself must raise them.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' A handler attached after a call has already completed never sees that result, so
        ''' subscribe before starting the call. All handlers on one proxy instance receive every
        ''' completion of that operation.
        ''' </summary>
        Public Event IsValidUserDVATCompleted As IsValidUserDVATCompletedEventHandler
        
        Public Event NewIsValidUserCompleted As NewIsValidUserCompletedEventHandler
        
        ''' <summary>
        ''' Event names keep the spelling of their operations, as in getEventCalander and test11.
        ''' Renaming one breaks every handler attached to it by name.
        ''' </summary>
        Public Event getEventCalanderCompleted As getEventCalanderCompletedEventHandler
        
        Public Event getEventMasterCompleted As getEventMasterCompletedEventHandler
        
        Public Event ActivateSMSServiceDealerCompleted As ActivateSMSServiceDealerCompletedEventHandler
        
        Public Event test11Completed As test11CompletedEventHandler
        
        Public Event setDNDSMSServiceCompleted As setDNDSMSServiceCompletedEventHandler
        
        Public Event removeDNDSMSServiceCompleted As removeDNDSMSServiceCompletedEventHandler
        
        Public Event getAllDNDActivatedCompanyCompleted As getAllDNDActivatedCompanyCompletedEventHandler
        
        Public Event CheckLastRegistrationCompleted As CheckLastRegistrationCompletedEventHandler
        
        Public Event CheckCDKeyCompleted As CheckCDKeyCompletedEventHandler
        
        Public Event testSMSCompleted As testSMSCompletedEventHandler
        
        Public Event getDomainDetailCompleted As getDomainDetailCompletedEventHandler
        
        Public Event getManCompleted As getManCompletedEventHandler
        
        Public Event getManNewCompleted As getManNewCompletedEventHandler
        
        Public Event getSMSSenderNameCompleted As getSMSSenderNameCompletedEventHandler
        
        Public Event setSMSSenderNameCompleted As setSMSSenderNameCompletedEventHandler
        
        Public Event DeleteSMSSenderNameCompleted As DeleteSMSSenderNameCompletedEventHandler
        
        Public Event getPayrollActivationDateCompleted As getPayrollActivationDateCompletedEventHandler
        
        Public Event getPayrollActiveModuleCompleted As getPayrollActiveModuleCompletedEventHandler
        
        Public Event getHeaderByIDCompleted As getHeaderByIDCompletedEventHandler
        
        Public Event getCustomerIDCompleted As getCustomerIDCompletedEventHandler
        
        Public Event VerifyADPCompleted As VerifyADPCompletedEventHandler
        
        Public Event GetGSTReturnDueDateCompleted As GetGSTReturnDueDateCompletedEventHandler
        
        Public Event GetActiveYearCompleted As GetActiveYearCompletedEventHandler
        
    End Class
    
End Namespace
