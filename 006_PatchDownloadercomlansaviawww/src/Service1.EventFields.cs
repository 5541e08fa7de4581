namespace PatchDownloader.com.lansavia.www {
    
    
    // Backing fields of the events with custom add/remove in Service1.Events.cs and Service1.SmsEvents.cs.
    public partial class Service1 {
        
        private HelloWorldCompletedEventHandler helloWorldCompletedHandler;
        
        private CHKSTCompletedEventHandler cHKSTCompletedHandler;
        
        private CheckCDKeyGSTCompletedEventHandler checkCDKeyGSTCompletedHandler;
        
        private SendMailwithAttachmentCompletedEventHandler sendMailwithAttachmentCompletedHandler;
        
        private BindPatchProductMasterCompletedEventHandler bindPatchProductMasterCompletedHandler;
        
        private SendMailCompletedEventHandler sendMailCompletedHandler;
        
        private UpdateSetupDownloadRequestCompletedEventHandler updateSetupDownloadRequestCompletedHandler;
        
        private SaveDetailCompletedEventHandler saveDetailCompletedHandler;
        
        private CreateSetupDownloadRequestCompletedEventHandler createSetupDownloadRequestCompletedHandler;
        
        private CheckRequestCompletedEventHandler checkRequestCompletedHandler;
        
        private GetSrvDateCompletedEventHandler getSrvDateCompletedHandler;
        
        private CheckLicPeriodCompletedEventHandler checkLicPeriodCompletedHandler;
        
        private CheckModuleCompletedEventHandler checkModuleCompletedHandler;
        
        private CheckSrvNewCompletedEventHandler checkSrvNewCompletedHandler;
        
        private CheckvalidityCompletedEventHandler checkvalidityCompletedHandler;
        
        private CheckSrvCompletedEventHandler checkSrvCompletedHandler;
        
        private CheckSrvGenCompletedEventHandler checkSrvGenCompletedHandler;
        
        private GetPayDetailCompletedEventHandler getPayDetailCompletedHandler;
        
        private GetPayDetailWebCompletedEventHandler getPayDetailWebCompletedHandler;
        
        private GetSigCompletedEventHandler getSigCompletedHandler;
        
        private GetCusIDCompletedEventHandler getCusIDCompletedHandler;
        
        private GetServerCompletedEventHandler getServerCompletedHandler;
        
        private SendAllMailCompletedEventHandler sendAllMailCompletedHandler;
        
        private SendAllMail_WithTableCompletedEventHandler sendAllMail_WithTableCompletedHandler;
        
        private AddAllMailsCompletedEventHandler addAllMailsCompletedHandler;
        
        private getClientCompletedEventHandler getClientCompletedHandler;
        
        private InsertbVATFeedBackCompletedEventHandler insertbVATFeedBackCompletedHandler;
        
        private InsertDemoFeedbackCompletedEventHandler insertDemoFeedbackCompletedHandler;
        
        private getBalanceSMSCompletedEventHandler getBalanceSMSCompletedHandler;
        
        private newgetBalanceSMSCompletedEventHandler newgetBalanceSMSCompletedHandler;
        
        private SendBulkSMSWithoutDeleteCompletedEventHandler sendBulkSMSWithoutDeleteCompletedHandler;
        
        private SendBulkSMSWithoutDeletenewCompletedEventHandler sendBulkSMSWithoutDeletenewCompletedHandler;
        
        private ActivateSenderIDCompletedEventHandler activateSenderIDCompletedHandler;
        
        private SendBulkSMSCompletedEventHandler sendBulkSMSCompletedHandler;
        
        private SendPendingSMSNewCompletedEventHandler sendPendingSMSNewCompletedHandler;
        
        private SendPendingSMSCompletedEventHandler sendPendingSMSCompletedHandler;
        
        private GetPendingSMSCompletedEventHandler getPendingSMSCompletedHandler;
        
        private newGetPendingSMSCompletedEventHandler newGetPendingSMSCompletedHandler;
        
        private UpdateSMSCreditCompletedEventHandler updateSMSCreditCompletedHandler;
        
        private getReportDateWiseCompletedEventHandler getReportDateWiseCompletedHandler;
        
        private getReportDateWise1CompletedEventHandler getReportDateWise1CompletedHandler;
        
        private getReportMobileNumberwiseCompletedEventHandler getReportMobileNumberwiseCompletedHandler;
        
        private getReportMobileNumberwise1CompletedEventHandler getReportMobileNumberwise1CompletedHandler;
        
        private getReportTextwiseCompletedEventHandler getReportTextwiseCompletedHandler;
        
        private getReportTextwise1CompletedEventHandler getReportTextwise1CompletedHandler;
        
        private getReportNameWiseCompletedEventHandler getReportNameWiseCompletedHandler;
        
        private getReportNameWise1CompletedEventHandler getReportNameWise1CompletedHandler;
        
        private IsValidUserCompletedEventHandler isValidUserCompletedHandler;
        
        private IsValidUserDVATCompletedEventHandler isValidUserDVATCompletedHandler;
        
        private NewIsValidUserCompletedEventHandler newIsValidUserCompletedHandler;
        
        private getEventCalanderCompletedEventHandler getEventCalanderCompletedHandler;
        
        private getEventMasterCompletedEventHandler getEventMasterCompletedHandler;
        
        private ActivateSMSServiceDealerCompletedEventHandler activateSMSServiceDealerCompletedHandler;
        
        private test11CompletedEventHandler test11CompletedHandler;
        
        private setDNDSMSServiceCompletedEventHandler setDNDSMSServiceCompletedHandler;
        
        private removeDNDSMSServiceCompletedEventHandler removeDNDSMSServiceCompletedHandler;
        
        private getAllDNDActivatedCompanyCompletedEventHandler getAllDNDActivatedCompanyCompletedHandler;
        
        private CheckLastRegistrationCompletedEventHandler checkLastRegistrationCompletedHandler;
    }
}
