#pragma warning disable 1591

namespace PatchDownloader.com.lansavia.www {
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    /// <remarks/>
    public partial class Service1 : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        public event HelloWorldCompletedEventHandler HelloWorldCompleted {
            add { this.helloWorldCompletedHandler += value; }
            remove { this.helloWorldCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CHKSTCompletedEventHandler CHKSTCompleted {
            add { this.cHKSTCompletedHandler += value; }
            remove { this.cHKSTCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckCDKeyGSTCompletedEventHandler CheckCDKeyGSTCompleted {
            add { this.checkCDKeyGSTCompletedHandler += value; }
            remove { this.checkCDKeyGSTCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event SendMailwithAttachmentCompletedEventHandler SendMailwithAttachmentCompleted {
            add { this.sendMailwithAttachmentCompletedHandler += value; }
            remove { this.sendMailwithAttachmentCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event BindPatchProductMasterCompletedEventHandler BindPatchProductMasterCompleted {
            add { this.bindPatchProductMasterCompletedHandler += value; }
            remove { this.bindPatchProductMasterCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event SendMailCompletedEventHandler SendMailCompleted {
            add { this.sendMailCompletedHandler += value; }
            remove { this.sendMailCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event UpdateSetupDownloadRequestCompletedEventHandler UpdateSetupDownloadRequestCompleted {
            add { this.updateSetupDownloadRequestCompletedHandler += value; }
            remove { this.updateSetupDownloadRequestCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event SaveDetailCompletedEventHandler SaveDetailCompleted {
            add { this.saveDetailCompletedHandler += value; }
            remove { this.saveDetailCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CreateSetupDownloadRequestCompletedEventHandler CreateSetupDownloadRequestCompleted {
            add { this.createSetupDownloadRequestCompletedHandler += value; }
            remove { this.createSetupDownloadRequestCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckRequestCompletedEventHandler CheckRequestCompleted {
            add { this.checkRequestCompletedHandler += value; }
            remove { this.checkRequestCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event GetSrvDateCompletedEventHandler GetSrvDateCompleted {
            add { this.getSrvDateCompletedHandler += value; }
            remove { this.getSrvDateCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckLicPeriodCompletedEventHandler CheckLicPeriodCompleted {
            add { this.checkLicPeriodCompletedHandler += value; }
            remove { this.checkLicPeriodCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckModuleCompletedEventHandler CheckModuleCompleted {
            add { this.checkModuleCompletedHandler += value; }
            remove { this.checkModuleCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckSrvNewCompletedEventHandler CheckSrvNewCompleted {
            add { this.checkSrvNewCompletedHandler += value; }
            remove { this.checkSrvNewCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckvalidityCompletedEventHandler CheckvalidityCompleted {
            add { this.checkvalidityCompletedHandler += value; }
            remove { this.checkvalidityCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckSrvCompletedEventHandler CheckSrvCompleted {
            add { this.checkSrvCompletedHandler += value; }
            remove { this.checkSrvCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event CheckSrvGenCompletedEventHandler CheckSrvGenCompleted {
            add { this.checkSrvGenCompletedHandler += value; }
            remove { this.checkSrvGenCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event GetPayDetailCompletedEventHandler GetPayDetailCompleted {
            add { this.getPayDetailCompletedHandler += value; }
            remove { this.getPayDetailCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event GetPayDetailWebCompletedEventHandler GetPayDetailWebCompleted {
            add { this.getPayDetailWebCompletedHandler += value; }
            remove { this.getPayDetailWebCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event GetSigCompletedEventHandler GetSigCompleted {
            add { this.getSigCompletedHandler += value; }
            remove { this.getSigCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event GetCusIDCompletedEventHandler GetCusIDCompleted {
            add { this.getCusIDCompletedHandler += value; }
            remove { this.getCusIDCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event GetServerCompletedEventHandler GetServerCompleted {
            add { this.getServerCompletedHandler += value; }
            remove { this.getServerCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event SendAllMailCompletedEventHandler SendAllMailCompleted {
            add { this.sendAllMailCompletedHandler += value; }
            remove { this.sendAllMailCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event SendAllMail_WithTableCompletedEventHandler SendAllMail_WithTableCompleted {
            add { this.sendAllMail_WithTableCompletedHandler += value; }
            remove { this.sendAllMail_WithTableCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event AddAllMailsCompletedEventHandler AddAllMailsCompleted {
            add { this.addAllMailsCompletedHandler += value; }
            remove { this.addAllMailsCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event getClientCompletedEventHandler getClientCompleted {
            add { this.getClientCompletedHandler += value; }
            remove { this.getClientCompletedHandler -= value; }
        }
    }
}

#pragma warning restore 1591
