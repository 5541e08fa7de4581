namespace PatchDownloader.com.lansavia.www {
    
    
    // Backing fields of the events with custom add/remove in Service1.2.cs and Service1.3.cs.
    public partial class Service1 {
        
        private HelloWorldCompletedEventHandler gx;
        
        private CHKSTCompletedEventHandler gy;
        
        private CheckCDKeyGSTCompletedEventHandler gz;
        
        private SendMailwithAttachmentCompletedEventHandler ha;
        
        private BindPatchProductMasterCompletedEventHandler hb;
        
        private SendMailCompletedEventHandler hc;
        
        private UpdateSetupDownloadRequestCompletedEventHandler hd;
        
        private SaveDetailCompletedEventHandler he;
        
        private CreateSetupDownloadRequestCompletedEventHandler hf;
        
        private CheckRequestCompletedEventHandler hg;
        
        private GetSrvDateCompletedEventHandler hh;
        
        private CheckLicPeriodCompletedEventHandler hi;
        
        private CheckModuleCompletedEventHandler hj;
        
        private CheckSrvNewCompletedEventHandler hk;
        
        private CheckvalidityCompletedEventHandler hl;
        
        private CheckSrvCompletedEventHandler hm;
        
        private CheckSrvGenCompletedEventHandler hn;
        
        private GetPayDetailCompletedEventHandler ho;
        
        private GetPayDetailWebCompletedEventHandler hp;
        
        private GetSigCompletedEventHandler hq;
        
        private GetCusIDCompletedEventHandler hr;
        
        private GetServerCompletedEventHandler hs;
        
        private SendAllMailCompletedEventHandler ht;
        
        private SendAllMail_WithTableCompletedEventHandler hu;
        
        private AddAllMailsCompletedEventHandler hv;
        
        private getClientCompletedEventHandler hw;
        
        private InsertbVATFeedBackCompletedEventHandler hx;
        
        private InsertDemoFeedbackCompletedEventHandler hy;
        
        private getBalanceSMSCompletedEventHandler hz;
        
        private newgetBalanceSMSCompletedEventHandler ia;
        
        private SendBulkSMSWithoutDeleteCompletedEventHandler ib;
        
        private SendBulkSMSWithoutDeletenewCompletedEventHandler ic;
        
        private ActivateSenderIDCompletedEventHandler id;
        
        private SendBulkSMSCompletedEventHandler ie;
        
        private SendPendingSMSNewCompletedEventHandler ig;
        
        private SendPendingSMSCompletedEventHandler ih;
        
        private GetPendingSMSCompletedEventHandler ii;
        
        private newGetPendingSMSCompletedEventHandler ij;
        
        private UpdateSMSCreditCompletedEventHandler ik;
        
        private getReportDateWiseCompletedEventHandler il;
        
        private getReportDateWise1CompletedEventHandler im;
        
        private getReportMobileNumberwiseCompletedEventHandler io;
        
        private getReportMobileNumberwise1CompletedEventHandler ip;
        
        private getReportTextwiseCompletedEventHandler iq;
        
        private getReportTextwise1CompletedEventHandler ir;
        
        private getReportNameWiseCompletedEventHandler it;
        
        private getReportNameWise1CompletedEventHandler iu;
        
        private IsValidUserCompletedEventHandler iv;
        
        private IsValidUserDVATCompletedEventHandler iw;
        
        private NewIsValidUserCompletedEventHandler ix;
        
        private getEventCalanderCompletedEventHandler iy;
        
        private getEventMasterCompletedEventHandler iz;
        
        private ActivateSMSServiceDealerCompletedEventHandler ja;
        
        private test11CompletedEventHandler jb;
        
        private setDNDSMSServiceCompletedEventHandler jc;
        
        private removeDNDSMSServiceCompletedEventHandler jd;
        
        private getAllDNDActivatedCompanyCompletedEventHandler je;
        
        private CheckLastRegistrationCompletedEventHandler jf;
    }
}
