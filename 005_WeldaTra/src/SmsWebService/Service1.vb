' Client proxy for a SOAP web service, built on SoapHttpClientProtocol, whose endpoint address is
' read from application settings when the object is created. One SendOrPostCallback field is kept
' per remote operation, and completion events are declared for some of them so callers can be told
' when an asynchronous call finishes. An AuthHeader value is held for callers to set and read. The
' Url and UseDefaultCredentials properties hide the base ones and share the
' _useDefaultCredentialsSet flag: the constructor turns on default credentials only for an
' endpoint that IsValidServiceUri accepts, and a later move to an endpoint it rejects turns them
' off again unless the caller has chosen the credentials setting explicitly.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields holds a delegate that takes a single Object state argument, the
        ''' shape the base class's InvokeAsync accepts as its completion callback. Like any
        ''' reference field, each one is Nothing until something assigns it.
        ''' </summary>
        Private _updateSmsCreditCallback As System.Threading.SendOrPostCallback
        
        Private _getReportDateWiseCallback As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The 1-suffixed fields are separate from the unsuffixed ones, just as
        ''' getReportDateWise1Completed is a separate event from getReportDateWiseCompleted below.
        ''' </summary>
        Private _getReportDateWise1Callback As System.Threading.SendOrPostCallback
        
        Private _getReportMobileNumberwiseCallback As System.Threading.SendOrPostCallback
        
        Private _getReportMobileNumberwise1Callback As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' From here on the fields use an OperationCompleted suffix instead of Callback, but they
        ''' have the same SendOrPostCallback type as the ones above.
        ''' </summary>
        Private _getReportTextwiseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getReportTextwise1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getReportNameWiseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getReportNameWise1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidUserDVATOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewIsValidUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getEventCalanderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getEventMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActivateSMSServiceDealerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _test11OperationCompleted As System.Threading.SendOrPostCallback
        
        Private _setDNDSMSServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _removeDNDSMSServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getAllDNDActivatedCompanyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckLastRegistrationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckCDKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _testSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getDomainDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getManOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getManNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getSMSSenderNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _setSMSSenderNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _deleteSMSSenderNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getPayrollActivationDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getPayrollActiveModuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getHeaderByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _verifyADPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getGSTReturnDueDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _getActiveYearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _changeCDKeyGSTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _calculateTaxCallback As System.Threading.SendOrPostCallback
        
        Private _helloWorldCallback As System.Threading.SendOrPostCallback
        
        Private _uploadBannerCallback As System.Threading.SendOrPostCallback
        
        Private _getBannerCallback As System.Threading.SendOrPostCallback
        
        Private _getPublicIPCallback As System.Threading.SendOrPostCallback
        
        Private _getMaildomaindetailCallback As System.Threading.SendOrPostCallback
        
        Private _cdkeyBlockCallback As System.Threading.SendOrPostCallback
        
        Private _getPublicPortCallback As System.Threading.SendOrPostCallback
        
        Private _updatePublicIPCallback As System.Threading.SendOrPostCallback
        
        Private _chkstCallback As System.Threading.SendOrPostCallback
        
        Private _getOGCallback As System.Threading.SendOrPostCallback
        
        Private _checkCDKeyGSTCallback As System.Threading.SendOrPostCallback
        
        Private _sendMailwithAttachmentCallback As System.Threading.SendOrPostCallback
        
        Private _bindPatchProductMasterCallback As System.Threading.SendOrPostCallback
        
        Private _sendMailCallback As System.Threading.SendOrPostCallback
        
        Private _updateSetupDownloadRequestCallback As System.Threading.SendOrPostCallback
        
        Private _saveDetailExtCallback As System.Threading.SendOrPostCallback
        
        Private _saveDetailCallback As System.Threading.SendOrPostCallback
        
        Private _logTdsDetailCallback As System.Threading.SendOrPostCallback
        
        Private _checkDCallback As System.Threading.SendOrPostCallback
        
        Private _createSetupDownloadRequestCallback As System.Threading.SendOrPostCallback
        
        Private _checkRequestCallback As System.Threading.SendOrPostCallback
        
        Private _getSrvDateCallback As System.Threading.SendOrPostCallback
        
        Private _getnewsCallback As System.Threading.SendOrPostCallback
        
        Private _getHashCallback As System.Threading.SendOrPostCallback
        
        Private _checkLicPeriodCallback As System.Threading.SendOrPostCallback
        
        Private _checkModuleCallback As System.Threading.SendOrPostCallback
        
        Private _checkSrvNewCallback As System.Threading.SendOrPostCallback
        
        Private _checkvalidityForTDNewCallback As System.Threading.SendOrPostCallback
        
        Private _checkvalidityForTDCallback As System.Threading.SendOrPostCallback
        
        Private _updatevalidityForTDCallback As System.Threading.SendOrPostCallback
        
        Private _checkvalidityCallback As System.Threading.SendOrPostCallback
        
        Private _checkSrvCallback As System.Threading.SendOrPostCallback
        
        Private _checkSrvGenCallback As System.Threading.SendOrPostCallback
        
        Private _getMsgDetailNewCallback As System.Threading.SendOrPostCallback
        
        Private _getMsgDetailCallback As System.Threading.SendOrPostCallback
        
        Private _getVerDetailCallback As System.Threading.SendOrPostCallback
        
        Private _getPayDetailCallback As System.Threading.SendOrPostCallback
        
        Private _getPayDetailWebCallback As System.Threading.SendOrPostCallback
        
        Private _getSigByteCallback As System.Threading.SendOrPostCallback
        
        Private _getSigCallback As System.Threading.SendOrPostCallback
        
        Private _getSigFromByteCallback As System.Threading.SendOrPostCallback
        
        Private _getCusIDCallback As System.Threading.SendOrPostCallback
        
        Private _activateSapb1LicCallback As System.Threading.SendOrPostCallback
        
        Private _checkSapb1LicCallback As System.Threading.SendOrPostCallback
        
        Private _checkSapb1DSCStatusCallback As System.Threading.SendOrPostCallback
        
        Private _activateFinSysLicCallback As System.Threading.SendOrPostCallback
        
        Private _checkFinSysDSCStatusCallback As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These fields use an OperationCallback suffix, but their type is the same as that of
        ''' every other callback field in the class.
        ''' </summary>
        Private _checkFinSysLicOperationCallback As System.Threading.SendOrPostCallback
        
        Private _getServerOperationCallback As System.Threading.SendOrPostCallback
        
        Private _sendAllMailOperationCallback As System.Threading.SendOrPostCallback
        
        Private _sendAllMailWithTableOperationCallback As System.Threading.SendOrPostCallback
        
        Private _addAllMailsOperationCallback As System.Threading.SendOrPostCallback
        
        Private _getClientOperationCallback As System.Threading.SendOrPostCallback
        
        Private _insertVatFeedBackOperationCallback As System.Threading.SendOrPostCallback
        
        Private _insertDemoFeedbackOperationCallback As System.Threading.SendOrPostCallback
        
        Private _getBalanceSmsOperationCallback As System.Threading.SendOrPostCallback
        
        Private _newGetBalanceSmsOperationCallback As System.Threading.SendOrPostCallback
        
        Private _sendBulkSmsWithoutDeleteOperationCallback As System.Threading.SendOrPostCallback
        
        Private _sendBulkSmsWithoutDeleteNewOperationCallback As System.Threading.SendOrPostCallback
        
        Private _activateSenderIdOperationCallback As System.Threading.SendOrPostCallback
        
        Private _sendBulkSmsOperationCallback As System.Threading.SendOrPostCallback
        
        Private _sendPendingSmsNewCallback As System.Threading.SendOrPostCallback
        
        Private _sendPendingSmsCallback As System.Threading.SendOrPostCallback
        
        Private _getPendingSmsCallback As System.Threading.SendOrPostCallback
        
        Private _newGetPendingSmsCallback As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs AuthHeaderValue and is stored exactly as the setter receives it. It stays Nothing
        ''' until a caller assigns a header.
        ''' </summary>
        Private _authHeader As AuthHeader
        
        ''' <summary>
        ''' True once the credentials choice belongs to the caller. It becomes True when the
        ''' shadowed UseDefaultCredentials setter runs, or when the constructor's URL fails the
        ''' check. It is False only after the constructor has enabled default credentials itself,
        ''' and the Url setter reads it to decide whether it may switch them off.
        ''' </summary>
        Private _useDefaultCredentialsSet As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run first so the base Url and credential properties exist
            ' before the settings value is assigned to them.
            MyBase.New
            ' This assignment goes through the shadowed Url setter below. That setter tests the
            ' base class's previous URL, not this one, and the flag is still False at this point.
            Me.Url = My.MySettings.Default.WeldaTra_com_lansavia_www_Service1
            ' The settings URL decides the starting credentials mode. If IsValidServiceUri accepts
            ' it, default credentials are turned on, and a later move away from it can turn them
            ' off.
            If (Me.IsValidServiceUri(Me.Url) = true) Then
                ' Going through the shadowed setter sets _useDefaultCredentialsSet to True as a
                ' side effect, so the next line must run after it.
                Me.UseDefaultCredentials = true
                ' Resets the flag to mark that the constructor, not the caller, enabled the
                ' credentials. If the two lines were swapped, the flag would stay True and the Url
                ' setter could never turn the credentials off.
                Me._useDefaultCredentialsSet = false
            Else
                ' The starting URL failed the check, so the flag is marked as caller-owned and
                ' later Url changes will not touch UseDefaultCredentials.
                Me._useDefaultCredentialsSet = true
            End If
        End Sub
        
        Public Property AuthHeaderValue() As AuthHeader
            Get
                Return Me._authHeader
            End Get
            Set
                Me._authHeader = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows hides the base property only for calls made through a Service1-typed reference.
        ''' Setting Url through a SoapHttpClientProtocol reference reaches the base setter and skips
        ''' the credentials logic below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The current URL passes IsValidServiceUri, the
                ' credentials were enabled by the constructor and not chosen by the caller, and
                ' the new URL fails the check. Example: the constructor loads accepted URL A, so
                ' the flag is False; setting Url to rejected URL B turns credentials off. Setting
                ' it to accepted URL C instead leaves them on.
                If (((Me.IsValidServiceUri(MyBase.Url) = true)  _
                            AndAlso (Me._useDefaultCredentialsSet = false))  _
                            AndAlso (Me.IsValidServiceUri(value) = false)) Then
                    ' This writes the base property directly, so the shadowed setter's flag update
                    ' is skipped and _useDefaultCredentialsSet stays False. Moving back later from
                    ' B to an accepted URL does not turn credentials on again, because the first
                    ' condition then tests B and fails.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the condition has to look
                ' at the URL being replaced.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any explicit assignment, including setting False, hands the credentials choice
                ' to the caller. The Url setter will then no longer change it.
                MyBase.UseDefaultCredentials = value
                Me._useDefaultCredentialsSet = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event UpdateSMSCreditCompleted As UpdateSMSCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event getReportDateWiseCompleted As getReportDateWiseCompletedEventHandler
        
        '''<remarks/>
        Public Event getReportDateWise1Completed As getReportDateWise1CompletedEventHandler
        
        '''<remarks/>
        Public Event getReportMobileNumberwiseCompleted As getReportMobileNumberwiseCompletedEventHandler
        
        '''<remarks/>
        Public Event getReportMobileNumberwise1Completed As getReportMobileNumberwise1CompletedEventHandler
        
        '''<remarks/>
        Public Event getReportTextwiseCompleted As getReportTextwiseCompletedEventHandler
        
        '''<remarks/>
        Public Event getReportTextwise1Completed As getReportTextwise1CompletedEventHandler
        
        '''<remarks/>
        Public Event getReportNameWiseCompleted As getReportNameWiseCompletedEventHandler
        
        '''<remarks/>
        Public Event getReportNameWise1Completed As getReportNameWise1CompletedEventHandler
        
        '''<remarks/>
        Public Event IsValidUserCompleted As IsValidUserCompletedEventHandler
        
    End Class
    
End Namespace
