' Declares the public events of a partial SOAP client proxy class that inherits
' SoapHttpClientProtocol for its HTTP transport and message handling. Each event is typed by its
' own handler delegate, so subscribers receive exactly that delegate's arguments.
Namespace SmsWebService

    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Handlers attached with AddHandler or WithEvents run on whichever thread raises the
        ''' event. Subscribing is optional, since RaiseEvent on an event with no handlers does
        ''' nothing.
        ''' </summary>
        Public Event ChangeCDKeyGSTCompleted As ChangeCDKeyGSTCompletedEventHandler

        Public Event CalculateTaxCompleted As CalculateTaxCompletedEventHandler

        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler

        Public Event UploadBannerCompleted As UploadBannerCompletedEventHandler

        Public Event GetBannerCompleted As GetBannerCompletedEventHandler

        Public Event GetPublicIPCompleted As GetPublicIPCompletedEventHandler

        Public Event GetMaildomaindetailCompleted As GetMaildomaindetailCompletedEventHandler

        Public Event CdkeyBlockCompleted As CdkeyBlockCompletedEventHandler

        Public Event GetPublicPortCompleted As GetPublicPortCompletedEventHandler

        Public Event UpdatePublicIPCompleted As UpdatePublicIPCompletedEventHandler

        Public Event CHKSTCompleted As CHKSTCompletedEventHandler

        ''' <summary>
        ''' Events are members of the client object, not of any SOAP message, so adding or removing
        ''' one changes nothing sent to the service.
        ''' </summary>
        Public Event GetOGCompleted As GetOGCompletedEventHandler

        Public Event CheckCDKeyGSTCompleted As CheckCDKeyGSTCompletedEventHandler

        Public Event SendMailwithAttachmentCompleted As SendMailwithAttachmentCompletedEventHandler

        Public Event BindPatchProductMasterCompleted As BindPatchProductMasterCompletedEventHandler

        Public Event SendMailCompleted As SendMailCompletedEventHandler

        Public Event UpdateSetupDownloadRequestCompleted As UpdateSetupDownloadRequestCompletedEventHandler

        Public Event SaveDetailExtCompleted As SaveDetailExtCompletedEventHandler

        Public Event SaveDetailCompleted As SaveDetailCompletedEventHandler

        Public Event LogTdsDetailCompleted As LogTdsDetailCompletedEventHandler

        Public Event CheckDCompleted As CheckDCompletedEventHandler

        Public Event CreateSetupDownloadRequestCompleted As CreateSetupDownloadRequestCompletedEventHandler

        Public Event CheckRequestCompleted As CheckRequestCompletedEventHandler

        Public Event GetSrvDateCompleted As GetSrvDateCompletedEventHandler

        Public Event GetnewsCompleted As GetnewsCompletedEventHandler

        ''' <summary>
        ''' Removing any event declared here breaks every statement that raises it or attaches a
        ''' handler to it.
        ''' </summary>
        Public Event GetHashCompleted As GetHashCompletedEventHandler

    End Class

End Namespace
