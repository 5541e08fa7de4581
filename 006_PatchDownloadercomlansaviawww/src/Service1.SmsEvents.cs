namespace PatchDownloader.com.lansavia.www {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;

    /// <remarks/>
    public partial class Service1 : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <remarks/>
        public event InsertbVATFeedBackCompletedEventHandler InsertbVATFeedBackCompleted {
            add { this.insertbVATFeedBackCompletedHandler += value; }
            remove { this.insertbVATFeedBackCompletedHandler -= value; }
        }

        /// <remarks/>
        public event InsertDemoFeedbackCompletedEventHandler InsertDemoFeedbackCompleted {
            add { this.insertDemoFeedbackCompletedHandler += value; }
            remove { this.insertDemoFeedbackCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getBalanceSMSCompletedEventHandler getBalanceSMSCompleted {
            add { this.getBalanceSMSCompletedHandler += value; }
            remove { this.getBalanceSMSCompletedHandler -= value; }
        }

        /// <remarks/>
        public event newgetBalanceSMSCompletedEventHandler newgetBalanceSMSCompleted {
            add { this.newgetBalanceSMSCompletedHandler += value; }
            remove { this.newgetBalanceSMSCompletedHandler -= value; }
        }

        /// <remarks/>
        public event SendBulkSMSWithoutDeleteCompletedEventHandler SendBulkSMSWithoutDeleteCompleted {
            add { this.sendBulkSMSWithoutDeleteCompletedHandler += value; }
            remove { this.sendBulkSMSWithoutDeleteCompletedHandler -= value; }
        }

        /// <remarks/>
        public event SendBulkSMSWithoutDeletenewCompletedEventHandler SendBulkSMSWithoutDeletenewCompleted {
            add { this.sendBulkSMSWithoutDeletenewCompletedHandler += value; }
            remove { this.sendBulkSMSWithoutDeletenewCompletedHandler -= value; }
        }

        /// <remarks/>
        public event ActivateSenderIDCompletedEventHandler ActivateSenderIDCompleted {
            add { this.activateSenderIDCompletedHandler += value; }
            remove { this.activateSenderIDCompletedHandler -= value; }
        }

        /// <remarks/>
        public event SendBulkSMSCompletedEventHandler SendBulkSMSCompleted {
            add { this.sendBulkSMSCompletedHandler += value; }
            remove { this.sendBulkSMSCompletedHandler -= value; }
        }

        /// <remarks/>
        public event SendPendingSMSNewCompletedEventHandler SendPendingSMSNewCompleted {
            add { this.sendPendingSMSNewCompletedHandler += value; }
            remove { this.sendPendingSMSNewCompletedHandler -= value; }
        }

        /// <remarks/>
        public event SendPendingSMSCompletedEventHandler SendPendingSMSCompleted {
            add { this.sendPendingSMSCompletedHandler += value; }
            remove { this.sendPendingSMSCompletedHandler -= value; }
        }

        /// <remarks/>
        public event GetPendingSMSCompletedEventHandler GetPendingSMSCompleted {
            add { this.getPendingSMSCompletedHandler += value; }
            remove { this.getPendingSMSCompletedHandler -= value; }
        }

        /// <remarks/>
        public event newGetPendingSMSCompletedEventHandler newGetPendingSMSCompleted {
            add { this.newGetPendingSMSCompletedHandler += value; }
            remove { this.newGetPendingSMSCompletedHandler -= value; }
        }

        /// <remarks/>
        public event UpdateSMSCreditCompletedEventHandler UpdateSMSCreditCompleted {
            add { this.updateSMSCreditCompletedHandler += value; }
            remove { this.updateSMSCreditCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportDateWiseCompletedEventHandler getReportDateWiseCompleted {
            add { this.getReportDateWiseCompletedHandler += value; }
            remove { this.getReportDateWiseCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportDateWise1CompletedEventHandler getReportDateWise1Completed {
            add { this.getReportDateWise1CompletedHandler += value; }
            remove { this.getReportDateWise1CompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportMobileNumberwiseCompletedEventHandler getReportMobileNumberwiseCompleted {
            add { this.getReportMobileNumberwiseCompletedHandler += value; }
            remove { this.getReportMobileNumberwiseCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportMobileNumberwise1CompletedEventHandler getReportMobileNumberwise1Completed {
            add { this.getReportMobileNumberwise1CompletedHandler += value; }
            remove { this.getReportMobileNumberwise1CompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportTextwiseCompletedEventHandler getReportTextwiseCompleted {
            add { this.getReportTextwiseCompletedHandler += value; }
            remove { this.getReportTextwiseCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportTextwise1CompletedEventHandler getReportTextwise1Completed {
            add { this.getReportTextwise1CompletedHandler += value; }
            remove { this.getReportTextwise1CompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportNameWiseCompletedEventHandler getReportNameWiseCompleted {
            add { this.getReportNameWiseCompletedHandler += value; }
            remove { this.getReportNameWiseCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getReportNameWise1CompletedEventHandler getReportNameWise1Completed {
            add { this.getReportNameWise1CompletedHandler += value; }
            remove { this.getReportNameWise1CompletedHandler -= value; }
        }

        /// <remarks/>
        public event IsValidUserCompletedEventHandler IsValidUserCompleted {
            add { this.isValidUserCompletedHandler += value; }
            remove { this.isValidUserCompletedHandler -= value; }
        }

        /// <remarks/>
        public event IsValidUserDVATCompletedEventHandler IsValidUserDVATCompleted {
            add { this.isValidUserDVATCompletedHandler += value; }
            remove { this.isValidUserDVATCompletedHandler -= value; }
        }

        /// <remarks/>
        public event NewIsValidUserCompletedEventHandler NewIsValidUserCompleted {
            add { this.newIsValidUserCompletedHandler += value; }
            remove { this.newIsValidUserCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getEventCalanderCompletedEventHandler getEventCalanderCompleted {
            add { this.getEventCalanderCompletedHandler += value; }
            remove { this.getEventCalanderCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getEventMasterCompletedEventHandler getEventMasterCompleted {
            add { this.getEventMasterCompletedHandler += value; }
            remove { this.getEventMasterCompletedHandler -= value; }
        }

        /// <remarks/>
        public event ActivateSMSServiceDealerCompletedEventHandler ActivateSMSServiceDealerCompleted {
            add { this.activateSMSServiceDealerCompletedHandler += value; }
            remove { this.activateSMSServiceDealerCompletedHandler -= value; }
        }

        /// <remarks/>
        public event test11CompletedEventHandler test11Completed {
            add { this.test11CompletedHandler += value; }
            remove { this.test11CompletedHandler -= value; }
        }

        /// <remarks/>
        public event setDNDSMSServiceCompletedEventHandler setDNDSMSServiceCompleted {
            add { this.setDNDSMSServiceCompletedHandler += value; }
            remove { this.setDNDSMSServiceCompletedHandler -= value; }
        }

        /// <remarks/>
        public event removeDNDSMSServiceCompletedEventHandler removeDNDSMSServiceCompleted {
            add { this.removeDNDSMSServiceCompletedHandler += value; }
            remove { this.removeDNDSMSServiceCompletedHandler -= value; }
        }

        /// <remarks/>
        public event getAllDNDActivatedCompanyCompletedEventHandler getAllDNDActivatedCompanyCompleted {
            add { this.getAllDNDActivatedCompanyCompletedHandler += value; }
            remove { this.getAllDNDActivatedCompanyCompletedHandler -= value; }
        }

        /// <remarks/>
        public event CheckLastRegistrationCompletedEventHandler CheckLastRegistrationCompleted {
            add { this.checkLastRegistrationCompletedHandler += value; }
            remove { this.checkLastRegistrationCompletedHandler -= value; }
        }
    }
}
