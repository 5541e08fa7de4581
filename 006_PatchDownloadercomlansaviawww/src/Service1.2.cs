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
            add { this.gx += value; }
            remove { this.gx -= value; }
        }
        
        /// <remarks/>
        public event CHKSTCompletedEventHandler CHKSTCompleted {
            add { this.gy += value; }
            remove { this.gy -= value; }
        }
        
        /// <remarks/>
        public event CheckCDKeyGSTCompletedEventHandler CheckCDKeyGSTCompleted {
            add { this.gz += value; }
            remove { this.gz -= value; }
        }
        
        /// <remarks/>
        public event SendMailwithAttachmentCompletedEventHandler SendMailwithAttachmentCompleted {
            add { this.ha += value; }
            remove { this.ha -= value; }
        }
        
        /// <remarks/>
        public event BindPatchProductMasterCompletedEventHandler BindPatchProductMasterCompleted {
            add { this.hb += value; }
            remove { this.hb -= value; }
        }
        
        /// <remarks/>
        public event SendMailCompletedEventHandler SendMailCompleted {
            add { this.hc += value; }
            remove { this.hc -= value; }
        }
        
        /// <remarks/>
        public event UpdateSetupDownloadRequestCompletedEventHandler UpdateSetupDownloadRequestCompleted {
            add { this.hd += value; }
            remove { this.hd -= value; }
        }
        
        /// <remarks/>
        public event SaveDetailCompletedEventHandler SaveDetailCompleted {
            add { this.he += value; }
            remove { this.he -= value; }
        }
        
        /// <remarks/>
        public event CreateSetupDownloadRequestCompletedEventHandler CreateSetupDownloadRequestCompleted {
            add { this.hf += value; }
            remove { this.hf -= value; }
        }
        
        /// <remarks/>
        public event CheckRequestCompletedEventHandler CheckRequestCompleted {
            add { this.hg += value; }
            remove { this.hg -= value; }
        }
        
        /// <remarks/>
        public event GetSrvDateCompletedEventHandler GetSrvDateCompleted {
            add { this.hh += value; }
            remove { this.hh -= value; }
        }
        
        /// <remarks/>
        public event CheckLicPeriodCompletedEventHandler CheckLicPeriodCompleted {
            add { this.hi += value; }
            remove { this.hi -= value; }
        }
        
        /// <remarks/>
        public event CheckModuleCompletedEventHandler CheckModuleCompleted {
            add { this.hj += value; }
            remove { this.hj -= value; }
        }
        
        /// <remarks/>
        public event CheckSrvNewCompletedEventHandler CheckSrvNewCompleted {
            add { this.hk += value; }
            remove { this.hk -= value; }
        }
        
        /// <remarks/>
        public event CheckvalidityCompletedEventHandler CheckvalidityCompleted {
            add { this.hl += value; }
            remove { this.hl -= value; }
        }
        
        /// <remarks/>
        public event CheckSrvCompletedEventHandler CheckSrvCompleted {
            add { this.hm += value; }
            remove { this.hm -= value; }
        }
        
        /// <remarks/>
        public event CheckSrvGenCompletedEventHandler CheckSrvGenCompleted {
            add { this.hn += value; }
            remove { this.hn -= value; }
        }
        
        /// <remarks/>
        public event GetPayDetailCompletedEventHandler GetPayDetailCompleted {
            add { this.ho += value; }
            remove { this.ho -= value; }
        }
        
        /// <remarks/>
        public event GetPayDetailWebCompletedEventHandler GetPayDetailWebCompleted {
            add { this.hp += value; }
            remove { this.hp -= value; }
        }
        
        /// <remarks/>
        public event GetSigCompletedEventHandler GetSigCompleted {
            add { this.hq += value; }
            remove { this.hq -= value; }
        }
        
        /// <remarks/>
        public event GetCusIDCompletedEventHandler GetCusIDCompleted {
            add { this.hr += value; }
            remove { this.hr -= value; }
        }
        
        /// <remarks/>
        public event GetServerCompletedEventHandler GetServerCompleted {
            add { this.hs += value; }
            remove { this.hs -= value; }
        }
        
        /// <remarks/>
        public event SendAllMailCompletedEventHandler SendAllMailCompleted {
            add { this.ht += value; }
            remove { this.ht -= value; }
        }
        
        /// <remarks/>
        public event SendAllMail_WithTableCompletedEventHandler SendAllMail_WithTableCompleted {
            add { this.hu += value; }
            remove { this.hu -= value; }
        }
        
        /// <remarks/>
        public event AddAllMailsCompletedEventHandler AddAllMailsCompleted {
            add { this.hv += value; }
            remove { this.hv -= value; }
        }
        
        /// <remarks/>
        public event getClientCompletedEventHandler getClientCompleted {
            add { this.hw += value; }
            remove { this.hw -= value; }
        }
    }
}

#pragma warning restore 1591
