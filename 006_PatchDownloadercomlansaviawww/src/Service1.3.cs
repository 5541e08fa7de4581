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
            add { this.hx += value; }
            remove { this.hx -= value; }
        }

        /// <remarks/>
        public event InsertDemoFeedbackCompletedEventHandler InsertDemoFeedbackCompleted {
            add { this.hy += value; }
            remove { this.hy -= value; }
        }

        /// <remarks/>
        public event getBalanceSMSCompletedEventHandler getBalanceSMSCompleted {
            add { this.hz += value; }
            remove { this.hz -= value; }
        }

        /// <remarks/>
        public event newgetBalanceSMSCompletedEventHandler newgetBalanceSMSCompleted {
            add { this.ia += value; }
            remove { this.ia -= value; }
        }

        /// <remarks/>
        public event SendBulkSMSWithoutDeleteCompletedEventHandler SendBulkSMSWithoutDeleteCompleted {
            add { this.ib += value; }
            remove { this.ib -= value; }
        }

        /// <remarks/>
        public event SendBulkSMSWithoutDeletenewCompletedEventHandler SendBulkSMSWithoutDeletenewCompleted {
            add { this.ic += value; }
            remove { this.ic -= value; }
        }

        /// <remarks/>
        public event ActivateSenderIDCompletedEventHandler ActivateSenderIDCompleted {
            add { this.id += value; }
            remove { this.id -= value; }
        }

        /// <remarks/>
        public event SendBulkSMSCompletedEventHandler SendBulkSMSCompleted {
            add { this.ie += value; }
            remove { this.ie -= value; }
        }

        /// <remarks/>
        public event SendPendingSMSNewCompletedEventHandler SendPendingSMSNewCompleted {
            add { this.ig += value; }
            remove { this.ig -= value; }
        }

        /// <remarks/>
        public event SendPendingSMSCompletedEventHandler SendPendingSMSCompleted {
            add { this.ih += value; }
            remove { this.ih -= value; }
        }

        /// <remarks/>
        public event GetPendingSMSCompletedEventHandler GetPendingSMSCompleted {
            add { this.ii += value; }
            remove { this.ii -= value; }
        }

        /// <remarks/>
        public event newGetPendingSMSCompletedEventHandler newGetPendingSMSCompleted {
            add { this.ij += value; }
            remove { this.ij -= value; }
        }

        /// <remarks/>
        public event UpdateSMSCreditCompletedEventHandler UpdateSMSCreditCompleted {
            add { this.ik += value; }
            remove { this.ik -= value; }
        }

        /// <remarks/>
        public event getReportDateWiseCompletedEventHandler getReportDateWiseCompleted {
            add { this.il += value; }
            remove { this.il -= value; }
        }

        /// <remarks/>
        public event getReportDateWise1CompletedEventHandler getReportDateWise1Completed {
            add { this.im += value; }
            remove { this.im -= value; }
        }

        /// <remarks/>
        public event getReportMobileNumberwiseCompletedEventHandler getReportMobileNumberwiseCompleted {
            add { this.io += value; }
            remove { this.io -= value; }
        }

        /// <remarks/>
        public event getReportMobileNumberwise1CompletedEventHandler getReportMobileNumberwise1Completed {
            add { this.ip += value; }
            remove { this.ip -= value; }
        }

        /// <remarks/>
        public event getReportTextwiseCompletedEventHandler getReportTextwiseCompleted {
            add { this.iq += value; }
            remove { this.iq -= value; }
        }

        /// <remarks/>
        public event getReportTextwise1CompletedEventHandler getReportTextwise1Completed {
            add { this.ir += value; }
            remove { this.ir -= value; }
        }

        /// <remarks/>
        public event getReportNameWiseCompletedEventHandler getReportNameWiseCompleted {
            add { this.it += value; }
            remove { this.it -= value; }
        }

        /// <remarks/>
        public event getReportNameWise1CompletedEventHandler getReportNameWise1Completed {
            add { this.iu += value; }
            remove { this.iu -= value; }
        }

        /// <remarks/>
        public event IsValidUserCompletedEventHandler IsValidUserCompleted {
            add { this.iv += value; }
            remove { this.iv -= value; }
        }

        /// <remarks/>
        public event IsValidUserDVATCompletedEventHandler IsValidUserDVATCompleted {
            add { this.iw += value; }
            remove { this.iw -= value; }
        }

        /// <remarks/>
        public event NewIsValidUserCompletedEventHandler NewIsValidUserCompleted {
            add { this.ix += value; }
            remove { this.ix -= value; }
        }

        /// <remarks/>
        public event getEventCalanderCompletedEventHandler getEventCalanderCompleted {
            add { this.iy += value; }
            remove { this.iy -= value; }
        }

        /// <remarks/>
        public event getEventMasterCompletedEventHandler getEventMasterCompleted {
            add { this.iz += value; }
            remove { this.iz -= value; }
        }

        /// <remarks/>
        public event ActivateSMSServiceDealerCompletedEventHandler ActivateSMSServiceDealerCompleted {
            add { this.ja += value; }
            remove { this.ja -= value; }
        }

        /// <remarks/>
        public event test11CompletedEventHandler test11Completed {
            add { this.jb += value; }
            remove { this.jb -= value; }
        }

        /// <remarks/>
        public event setDNDSMSServiceCompletedEventHandler setDNDSMSServiceCompleted {
            add { this.jc += value; }
            remove { this.jc -= value; }
        }

        /// <remarks/>
        public event removeDNDSMSServiceCompletedEventHandler removeDNDSMSServiceCompleted {
            add { this.jd += value; }
            remove { this.jd -= value; }
        }

        /// <remarks/>
        public event getAllDNDActivatedCompanyCompletedEventHandler getAllDNDActivatedCompanyCompleted {
            add { this.je += value; }
            remove { this.je -= value; }
        }

        /// <remarks/>
        public event CheckLastRegistrationCompletedEventHandler CheckLastRegistrationCompleted {
            add { this.jf += value; }
            remove { this.jf -= value; }
        }
    }
}
