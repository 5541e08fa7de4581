namespace PatchDownloader.com.lansavia.www {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="Service1Soap", Namespace="http://tempuri.org/")]
    public partial class Service1 : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private AuthHeader authHeaderValueField;
        
        private System.Threading.SendOrPostCallback CheckCDKeyOperationCompleted;
        
        private System.Threading.SendOrPostCallback testSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback getDomainDetailOperationCompleted;
        
        private System.Threading.SendOrPostCallback getManOperationCompleted;
        
        private System.Threading.SendOrPostCallback getSMSSenderNameOperationCompleted;
        
        private System.Threading.SendOrPostCallback setSMSSenderNameOperationCompleted;
        
        private System.Threading.SendOrPostCallback DeleteSMSSenderNameOperationCompleted;
        
        private System.Threading.SendOrPostCallback getPayrollActivationDateOperationCompleted;
        
        private System.Threading.SendOrPostCallback getPayrollActiveModuleOperationCompleted;
        
        private System.Threading.SendOrPostCallback getHeaderByIDOperationCompleted;
        
        private System.Threading.SendOrPostCallback getCustomerIDOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetGSTReturnDueDateOperationCompleted;
        
        private System.Threading.SendOrPostCallback ChangeCDKeyGSTOperationCompleted;
        
        private System.Threading.SendOrPostCallback CalculateTaxOperationCompleted;
        
        private System.Threading.SendOrPostCallback HelloWorldOperationCompleted;
        
        private System.Threading.SendOrPostCallback CHKSTOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckCDKeyGSTOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendMailwithAttachmentOperationCompleted;
        
        private System.Threading.SendOrPostCallback BindPatchProductMasterOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendMailOperationCompleted;
        
        private System.Threading.SendOrPostCallback UpdateSetupDownloadRequestOperationCompleted;
        
        private System.Threading.SendOrPostCallback SaveDetailOperationCompleted;
        
        private System.Threading.SendOrPostCallback CreateSetupDownloadRequestOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckRequestOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetSrvDateOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckLicPeriodOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckModuleOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckSrvNewOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckvalidityOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckSrvOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckSrvGenOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetPayDetailOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetPayDetailWebOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetSigOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetCusIDOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetServerOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendAllMailOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendAllMail_WithTableOperationCompleted;
        
        private System.Threading.SendOrPostCallback AddAllMailsOperationCompleted;
        
        private System.Threading.SendOrPostCallback getClientOperationCompleted;
        
        private System.Threading.SendOrPostCallback InsertbVATFeedBackOperationCompleted;
        
        private System.Threading.SendOrPostCallback InsertDemoFeedbackOperationCompleted;
        
        private System.Threading.SendOrPostCallback getBalanceSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback newgetBalanceSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendBulkSMSWithoutDeleteOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendBulkSMSWithoutDeletenewOperationCompleted;
        
        private System.Threading.SendOrPostCallback ActivateSenderIDOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendBulkSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendPendingSMSNewOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendPendingSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetPendingSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback newGetPendingSMSOperationCompleted;
        
        private System.Threading.SendOrPostCallback UpdateSMSCreditOperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportDateWiseOperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportDateWise1OperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportMobileNumberwiseOperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportMobileNumberwise1OperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportTextwiseOperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportTextwise1OperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportNameWiseOperationCompleted;
        
        private System.Threading.SendOrPostCallback getReportNameWise1OperationCompleted;
        
        private System.Threading.SendOrPostCallback IsValidUserOperationCompleted;
        
        private System.Threading.SendOrPostCallback IsValidUserDVATOperationCompleted;
        
        private System.Threading.SendOrPostCallback NewIsValidUserOperationCompleted;
        
        private System.Threading.SendOrPostCallback getEventCalanderOperationCompleted;
        
        private System.Threading.SendOrPostCallback getEventMasterOperationCompleted;
        
        private System.Threading.SendOrPostCallback ActivateSMSServiceDealerOperationCompleted;
        
        private System.Threading.SendOrPostCallback test11OperationCompleted;
        
        private System.Threading.SendOrPostCallback setDNDSMSServiceOperationCompleted;
        
        private System.Threading.SendOrPostCallback removeDNDSMSServiceOperationCompleted;
        
        private System.Threading.SendOrPostCallback getAllDNDActivatedCompanyOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckLastRegistrationOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        /// <remarks/>
        public Service1() {
            this.Url = global::PatchDownloader.Properties.Settings.Default.PatchDownloader_com_lansavia_www_Service1;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public AuthHeader AuthHeaderValue {
            get {
                return this.authHeaderValueField;
            }
            set {
                this.authHeaderValueField = value;
            }
        }
        
        /// <remarks/>
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        /// <remarks/>
        public event CheckCDKeyCompletedEventHandler CheckCDKeyCompleted;
        
        /// <remarks/>
        public event testSMSCompletedEventHandler testSMSCompleted;
        
        /// <remarks/>
        public event getDomainDetailCompletedEventHandler getDomainDetailCompleted;
        
        /// <remarks/>
        public event getManCompletedEventHandler getManCompleted;
        
        /// <remarks/>
        public event getSMSSenderNameCompletedEventHandler getSMSSenderNameCompleted;
        
        /// <remarks/>
        public event setSMSSenderNameCompletedEventHandler setSMSSenderNameCompleted;
        
        /// <remarks/>
        public event DeleteSMSSenderNameCompletedEventHandler DeleteSMSSenderNameCompleted;
        
        /// <remarks/>
        public event getPayrollActivationDateCompletedEventHandler getPayrollActivationDateCompleted;
        
        /// <remarks/>
        public event getPayrollActiveModuleCompletedEventHandler getPayrollActiveModuleCompleted;
        
        /// <remarks/>
        public event getHeaderByIDCompletedEventHandler getHeaderByIDCompleted;
        
        /// <remarks/>
        public event getCustomerIDCompletedEventHandler getCustomerIDCompleted;
        
        /// <remarks/>
        public event GetGSTReturnDueDateCompletedEventHandler GetGSTReturnDueDateCompleted;
        
        /// <remarks/>
        public event ChangeCDKeyGSTCompletedEventHandler ChangeCDKeyGSTCompleted;
        
        /// <remarks/>
        public event CalculateTaxCompletedEventHandler CalculateTaxCompleted;
    }
}
